/*
 * Builds one merged PDF of ordinary CU forms for the 2024 income year, walking the chosen
 * companies one at a time. For each company it can add a frontispiece and a CT page. It then fills
 * a ten-section template for every employee detail row and every enabled copy (original for the
 * employee, copy, copy for the employer). When that option is on, it finishes with the
 * self-employed pages. Employee data is loaded once through provider before the loop,
 * self-employed data once per company, and every page goes into a single MergePdf in the order it
 * is produced. Optional blank pages keep double-sided output aligned, and StringaStampa carries
 * progress text throughout.
 */
#region using

using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Properties;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using static Controlli.Funzioni;
using static Libreria.Cifratura;
using static Libreria.EntityBase;
using static LibreriaPDF.Pdf;

#endregion

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM
    {
        /// <summary>
        /// Reads the selection and option members of the view model (AziendaStampa, AttivitaStampa,
        /// DipendenteStampa, OrdineStampaAziende and the sw flags) and builds the whole result in
        /// one pass. It has no early return, so an empty company list still yields a MergePdf, just
        /// one to which no page was added.
        /// </summary>
        private MergePdf StampaCUOrdinaria2024()
        {
            // This local fixes 2024 for the template name and the anagrafica pages. The provider
            // calls below take AnnoRedditi or annoredditi instead, which C# treats as separate
            // identifiers because names are case-sensitive.
            int annoRedditi = 2024;
            // GetDatiStampa assigns all three collections through out parameters, so these empty
            // instances are always replaced before any later use.
            ObservableCollection<Ldtestata770> lstldtestata770 = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> lstlddettaglio770 = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> lstannotazioni770 = new ObservableCollection<Annotazioni770>();
            ObservableCollection<Aziende> lstaziendefiltrata = null;
            // With a company selected, only its entry in ListaAziende is kept, matched by Id. With
            // none selected, every company is processed. If the selected Id is not in
            // ListaAziende, the list is empty and no company pages are produced.
            if (AziendaStampa != null)
            {
                lstaziendefiltrata = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
                
            }
            else
                lstaziendefiltrata = new ObservableCollection<Aziende>(ListaAziende);
            // Code "C" sorts companies by Codice, and any other code sorts them by CodiceFiscale.
            // This sort sets the order in which each company's pages appear in the merged output.
            // OrdineStampaAziende must be non-null at this point.
            if (OrdineStampaAziende.Codice == "C")
                lstaziendefiltrata = new ObservableCollection<Aziende>(lstaziendefiltrata.OrderBy(x => x.Codice));
            else
                lstaziendefiltrata = new ObservableCollection<Aziende>(lstaziendefiltrata.OrderBy(x => x.CodiceFiscale));


            // First progress message. It is replaced later with company and person details as each
            // form is built.
            StringaStampa = "Caricamento dati...";

            // Loads every employee header, detail row and annotation for the current selection
            // once, before the company loop. The loop then filters these lists in memory by
            // company Id and by header Id.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out lstldtestata770, out lstlddettaglio770, out lstannotazioni770);

            // Single accumulator for every page. Each AggiungiPdf call appends in call order, so
            // the order of calls below is the page order of the final document.
            MergePdf output = new MergePdf(nomefile);
            // Blank template reused for every padding page. StreamPdf is asked for again at each
            // insertion, so each padding page gets its own stream.
            ClonePdf csVuota = new ClonePdf("VUOTA");
            foreach (Aziende aziendadastampare in lstaziendefiltrata)
            {
                // Counts the pages this company's frontispiece part adds. It is 0 with no
                // frontispiece data, 1 with the frontispiece only, and 2 with the frontispiece
                // plus CT. CT can never appear alone, because it needs datifrontespizio as well.
                int con = 0;
                if (swFrontespizioCU)
                {
                    // A null result means no frontispiece data exists for this company and year,
                    // so both the frontispiece and the CT page are skipped.
                    FrontespizioCU datifrontespizio = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    if (datifrontespizio != null)
                    {
                        StampaFrontespizioCU2024(output, datifrontespizio, aziendadastampare);
                        // The counter grows only when a page was actually appended.
                        con++;
                    }
                    // CT is printed only after a frontispiece and only when swCT is true. The null
                    // check is repeated so the flag is never read from a null object.
                    if (datifrontespizio != null && datifrontespizio.swCT == true)
                    {
                        StampaCT2015(output, datifrontespizio, aziendadastampare);
                        con++;
                    }
                    // Pads an odd page count. With fronte-retro on and only the frontispiece
                    // printed (con = 1), a blank page follows so the next page of this company
                    // starts on a fresh sheet. With con = 0 or con = 2, nothing is added.
                    if (con == 1 && swFronteRetroCUD) output.AggiungiPdf(csVuota.StreamPdf());
                }

                // Employer data is read once per company. It is shared by every anagrafica page of
                // both the employee part and the self-employed part below.
                AziendaStampa datiazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // Starts as an empty object. If the first header's IdAnagrafica is 0, the change
                // test below never fetches, and the pages use this empty instance.
                PercipienteStampa dippercipiente = new PercipienteStampa();

                // Reset for each company, so the first header of a company always triggers a fetch
                // unless its IdAnagrafica is 0.
                int idpercipiente = 0;
                // Employee pages need swCULD plus at least one of the three copy options. With all
                // three copies off, the loops would produce nothing, so the block is skipped.
                if (swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD))
                {
                    // Only this company's headers, sorted by CodiceFiscale. Headers of the same
                    // person therefore sit next to each other, and the fetch below runs once per
                    // person instead of once per header.
                    foreach (Ldtestata770 progressivo in lstldtestata770.Where(s => s.IdAzienda == aziendadastampare.Id).OrderBy(x => x.CodiceFiscale))
                    {
                        // Fetches only when IdAnagrafica changes. For example, headers with ids 7,
                        // 7, 9 cause two fetches: one for 7 and one for 9.
                        if (progressivo.IdAnagrafica != idpercipiente)
                        {
                            idpercipiente = progressivo.IdAnagrafica;
                            // The percipient is read with AnnoRedditi. It then serves every row
                            // and every copy of this header and of any following headers with the
                            // same id.
                            dippercipiente = provider.GetDatiAnagraficiPercipiente(idpercipiente, AnnoRedditi);
                        }

                        // The copy loop wraps the detail loop, so a header's rows print in full
                        // for one copy before the next copy starts. For rows 1 and 2 with all
                        // copies on, the order is: original row 1 (with anagrafica), original row
                        // 2, copy row 1, copy row 2, employer row 1, employer row 2.
                        for (int ciclostampe = 0; ciclostampe < 3; ciclostampe++)
                        {
                            // Rows of this header in ascending Rigo. The query runs again for each
                            // of the three copy passes.
                            foreach (Lddettaglio770 dettaglio in lstlddettaglio770.Where(x => x.IdProgressivo == progressivo.Id).OrderBy(x => x.Rigo))
                            {
                                int conta = 0;
                                if (dettaglio.Rigo == 1)
                                    conta = 4;
                                else
                                    conta = 3;
                                #region swAllegatiCUD
                                #region modello
                                // Both values are reset for every row, so a disabled copy cannot
                                // inherit the label or the flag of the previous pass.
                                string stringacopia = string.Empty;
                                bool cuda = false;
                                // Maps the pass number to a copy option: 0 is the original for the
                                // employee, 1 the copy, 2 the copy for the employer. A pass whose
                                // option is off leaves cuda false, and that row prints nothing in
                                // that pass.
                                switch (ciclostampe)
                                {
                                    case 0:
                                        if (swOriginaleCUD == true)
                                        {
                                            cuda = true;
                                            // Two leading spaces bring this label to 29
                                            // characters, the same length as the employer label
                                            // used in pass 2. The label goes both to
                                            // AnagraficaCU2024 and to the progress text.
                                            stringacopia = "  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        break;
                                    case 1:
                                        if (swCopiaCUD == true)
                                        {
                                            // This label is also padded on the left with spaces,
                                            // moving it toward the same width as the other two
                                            // labels.
                                            stringacopia = "                        COPIA";
                                            cuda = true;
                                        }
                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD == true)
                                        {
                                            // The longest of the three labels, so it carries no
                                            // padding.
                                            stringacopia = "COPIA PER IL DATORE DI LAVORO";
                                            cuda = true;
                                        }
                                        break;
                                    default:
                                        break;


                                }

                                // Everything from the progress text to the optional blank page is
                                // built only for an enabled copy.
                                if (cuda == true)
                                {
                                    // Progress text shows the company name, surname, name and copy
                                    // label. A null Cognome or Nome is treated as empty text by
                                    // string concatenation.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + (String)dippercipiente.Cognome + " " + (String)dippercipiente.Nome + " " + stringacopia;
                                    // Only the first row of a header gets the anagrafica page,
                                    // placed before that row's form pages. It receives the copy
                                    // label, the year, the employer data, the header and the
                                    // percipient.
                                    if (dettaglio.Rigo == 1) output.AggiungiPdf(AnagraficaCU2024(stringacopia, annoRedditi, datiazienda, progressivo, dippercipiente));


                                    // A fresh template for each row and copy, named "CUORDINARIA"
                                    // plus the year, so 2024 gives "CUORDINARIA2024". The instance
                                    // collects text for all ten sections and is appended once, at
                                    // the end.
                                    ClonePdf nuovapagina = new ClonePdf("CUORDINARIA" + annoRedditi.ToString());
                                    // Set before any AggiuntiTesto call on this instance, so every
                                    // field added below is placed with it already in effect.
                                    nuovapagina.SpostamentoX = (float)4.0;
                                    // Each page starts with the same header fields: the tax code
                                    // at 16,3 and the row number at 70,3. This ties every loose
                                    // page to bridator person and row.
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Row y = 9 holds four income amounts at x 17, 31, 45 and 59,
                                    // fourteen units apart, each passed to formattavalore with 10.
                                    nuovapagina.AggiuntiTesto(17, 9, formattavalore(dettaglio.RedditiDetrazioni, 10));
                                    nuovapagina.AggiuntiTesto(31, 9, formattavalore(dettaglio.RedditiDetrazioniTempoDeterminato, 10));
                                    nuovapagina.AggiuntiTesto(45, 9, formattavalore(dettaglio.RedditiPensione, 10));
                                    nuovapagina.AggiuntiTesto(59, 9, formattavalore(dettaglio.RedditiAssimilati, 10));
                                    // Row 13 mixes an amount (10), two day counts (3) and the two
                                    // employment dates, so the numeric argument to formattavalore
                                    // changes along the row.
                                    nuovapagina.AggiuntiTesto(17, 13, formattavalore(dettaglio.AssegniConiuge, 10));
                                    nuovapagina.AggiuntiTesto(31, 13, formattavalore(dettaglio.GiorniDetrazioni, 3));
                                    nuovapagina.AggiuntiTesto(36, 13, formattavalore(dettaglio.GiorniPensione, 3));
                                    // Dates print only when set, since casting a null nullable
                                    // would throw. The format "dd MM yyyy" turns 5 March 2024 into
                                    // "05 03 2024".
                                    if (dettaglio.DataInizioRapportoLavoro != null) nuovapagina.AggiuntiTesto(42, 13, ((DateTime)dettaglio.DataInizioRapportoLavoro).ToString("dd MM yyyy"));
                                    if (dettaglio.DataFineRapportoLavoro != null) nuovapagina.AggiuntiTesto(53, 13, ((DateTime)dettaglio.DataFineRapportoLavoro).ToString("dd MM yyyy"));
                                    // The one-argument formattavalore is used for the fields named
                                    // sw…. swPeriodiParticolari is passed as it is, with no
                                    // formatting.
                                    nuovapagina.AggiuntiTesto(64, 13, formattavalore(dettaglio.swInForza3112));
                                    nuovapagina.AggiuntiTesto(68, 13, dettaglio.swPeriodiParticolari);
                                    nuovapagina.AggiuntiTesto(17, 16, formattavalore(dettaglio.RedditiInFranchi, 10));
                                    // Rows 19 and 22 hold withholdings and regional and municipal
                                    // surcharges, all with argument 8. The x positions are 17, 28,
                                    // 40, 50, plus 60 on row 22.
                                    nuovapagina.AggiuntiTesto(17, 19, formattavalore(dettaglio.RitenuteIrpef, 8));
                                    nuovapagina.AggiuntiTesto(28, 19, formattavalore(dettaglio.AddizionaleRegionale, 8));
                                    nuovapagina.AggiuntiTesto(40, 19, formattavalore(dettaglio.AddizionaleRegionaleAnnoPrecedente, 8));
                                    nuovapagina.AggiuntiTesto(50, 19, formattavalore(dettaglio.AddizionaleRegionaleRapportiCessati, 8));
                                    nuovapagina.AggiuntiTesto(17, 22, formattavalore(dettaglio.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                                    nuovapagina.AggiuntiTesto(28, 22, formattavalore(dettaglio.AddizionaleComunaleAcconto, 8));
                                    nuovapagina.AggiuntiTesto(40, 22, formattavalore(dettaglio.AddizionaleComunaleSaldo, 8));
                                    nuovapagina.AggiuntiTesto(50, 22, formattavalore(dettaglio.AddizionaleComunaleRapportiCessati, 8));
                                    nuovapagina.AggiuntiTesto(60, 22, formattavalore(dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    nuovapagina.AggiuntiTesto(17, 25, formattavalore(dettaglio.RitenuteIrpefSospese, 8));
                                    nuovapagina.AggiuntiTesto(28, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesa, 8));
                                    nuovapagina.AggiuntiTesto(40, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesaPerTrattenute, 8));
                                    // Row 28 mixes arguments 7 and 10 across the four suspended
                                    // municipal amounts.
                                    nuovapagina.AggiuntiTesto(17, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaAcconto, 7));
                                    nuovapagina.AggiuntiTesto(27, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaSaldo, 10));
                                    nuovapagina.AggiuntiTesto(39, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaTratSaldo, 10));
                                    nuovapagina.AggiuntiTesto(53, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaTratAcconto, 7));
                                    // AssistenzaFiscaleEsitoConguagli is written as raw text. The
                                    // other three fields on row 30 go through formattavalore.
                                    nuovapagina.AggiuntiTesto(17, 30, dettaglio.AssistenzaFiscaleEsitoConguagli);
                                    nuovapagina.AggiuntiTesto(24, 30, formattavalore(dettaglio.AssistenzaFiscaleswDiretta));
                                    nuovapagina.AggiuntiTesto(32, 30, formattavalore(dettaglio.Integrativo730, 1));
                                    nuovapagina.AggiuntiTesto(39, 30, formattavalore(dettaglio.sw730Rettificativo, 1));
                                    // Rows 33 to 45 repeat one pattern per tax: amount withheld,
                                    // amount refunded, not withheld, not refunded. Rows 36 and 39
                                    // end with a region code (formatted with 2) and a municipal
                                    // code (raw text).
                                    nuovapagina.AggiuntiTesto(17, 33, formattavalore(dettaglio.SaldoIrpefAPDichImpostaTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(28, 33, formattavalore(dettaglio.SaldoIrpefAPDichImportoRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(40, 33, formattavalore(dettaglio.SaldoIrpefAPDichNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(54, 33, formattavalore(dettaglio.SaldoIrpefAPDichNonRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(17, 36, formattavalore(dettaglio.AddRegionaleAPDichImportoTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(28, 36, formattavalore(dettaglio.AddRegionaleAPDichImportoRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(42, 36, formattavalore(dettaglio.AddRegionaleAPDichNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(54, 36, formattavalore(dettaglio.AddRegionaleAPDichNonRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(67, 36, formattavalore(dettaglio.AddRegionaleAPDichCodiceRegione, 2));
                                    nuovapagina.AggiuntiTesto(17, 39, formattavalore(dettaglio.SaldoAddComunAPDichImpostaTrattenuta, 8));
                                    nuovapagina.AggiuntiTesto(28, 39, formattavalore(dettaglio.SaldoAddComunAPDichImportoRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(42, 39, formattavalore(dettaglio.SaldoAddComunAPDichNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(54, 39, formattavalore(dettaglio.SaldoAddComunAPDichNonRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(65, 39, dettaglio.SaldoAddComunAPDichCodiceComune);
                                    nuovapagina.AggiuntiTesto(17, 42, formattavalore(dettaglio.CedolareDichiaranteImportoTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(28, 42, formattavalore(dettaglio.CedolareDichiaranteImportoRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(42, 42, formattavalore(dettaglio.CedolareSeccaDichNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(54, 42, formattavalore(dettaglio.CedolareSeccaDichNonRimborsato, 8));
                                    // Row 45 uses its own spacing of 17, 31, 48 and 61 instead of
                                    // the grid of the rows above.
                                    nuovapagina.AggiuntiTesto(17, 45, formattavalore(dettaglio.ImpSostPremiProdDichImportoTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(31, 45, formattavalore(dettaglio.ImpostaSostPremiDichNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(48, 45, formattavalore(dettaglio.AccontoTassSepDichImpostaTrattenuta, 8));
                                    nuovapagina.AggiuntiTesto(61, 45, formattavalore(dettaglio.AccontoTassSeparataDichNonTrattenuto, 8));
                                    // Rows 48 and 51 hold advance payments for the declarant. The
                                    // flags for a reduced advance use the one-argument
                                    // formattavalore, and the municipal code at 53 is raw text.
                                    nuovapagina.AggiuntiTesto(17, 48, formattavalore(dettaglio.PrimoAccontoIrpef, 8));
                                    nuovapagina.AggiuntiTesto(26, 48, formattavalore(dettaglio.SecondoAccontoIrpef, 8));
                                    nuovapagina.AggiuntiTesto(37, 48, formattavalore(dettaglio.swMinorAccontoIrpefDichiarante));
                                    nuovapagina.AggiuntiTesto(41, 48, formattavalore(dettaglio.AccontoAddizComDichImpostaTrattenuta, 8));
                                    nuovapagina.AggiuntiTesto(53, 48, dettaglio.AccontoAddizComDichCodiceComune);
                                    nuovapagina.AggiuntiTesto(62, 48, formattavalore(dettaglio.CedolareSeccaPrimaRataAcconto, 8));
                                    nuovapagina.AggiuntiTesto(17, 51, formattavalore(dettaglio.CedolareSeccaSecondaRataAcconto, 8));
                                    nuovapagina.AggiuntiTesto(30, 51, formattavalore(dettaglio.swMinorAccontoCedolareDichiarante));
                                    nuovapagina.AggiuntiTesto(35, 51, formattavalore(dettaglio.AccontiSospesi, 8));
                                    nuovapagina.AggiuntiTesto(48, 51, formattavalore(dettaglio.AccontoAddizionaleComunaleSospeso, 8));
                                    nuovapagina.AggiuntiTesto(62, 51, formattavalore(dettaglio.CedolareSeccaAccontiSospesi, 8));
                                    // Rows 54 and 57 hold interest for instalments and for
                                    // corrections, split into state, region and municipality at x
                                    // 17, 28 and 41.
                                    nuovapagina.AggiuntiTesto(17, 54, formattavalore(dettaglio.InteressiRateazioneErario, 8));
                                    nuovapagina.AggiuntiTesto(28, 54, formattavalore(dettaglio.InteressiRateazioneRegione, 8));
                                    nuovapagina.AggiuntiTesto(41, 54, formattavalore(dettaglio.InteressiRateazioneComune, 8));
                                    nuovapagina.AggiuntiTesto(17, 57, formattavalore(dettaglio.InteressiRettificaErario, 8));
                                    nuovapagina.AggiuntiTesto(28, 57, formattavalore(dettaglio.InteressiRettificaRegione, 8));
                                    nuovapagina.AggiuntiTesto(41, 57, formattavalore(dettaglio.InteressiRettificaComune, 8));
                                    // Rows 59 and 61 hold suspended amounts.
                                    // AssistenzaFiscaleSospesaImpSost is the only one passed with
                                    // argument 2.
                                    nuovapagina.AggiuntiTesto(17, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaSaldo, 8));
                                    nuovapagina.AggiuntiTesto(28, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaRegionale, 8));
                                    nuovapagina.AggiuntiTesto(38, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaComunale, 8));
                                    nuovapagina.AggiuntiTesto(50, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaTassazioneSep, 8));
                                    nuovapagina.AggiuntiTesto(62, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaImpSost, 2));
                                    nuovapagina.AggiuntiTesto(17, 61, formattavalore(dettaglio.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                                    nuovapagina.AggiuntiTesto(28, 61, formattavalore(dettaglio.AssistenzaFiscaleSospesaContribSolid, 8));

                                    // Second section. NuovaPagina is called nine times in all, the
                                    // last just before the annotations, so each row and copy
                                    // yields ten sections from one template instance.
                                    nuovapagina.NuovaPagina();
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Rows 7 to 25 mirror the declarant rows 33 to 51 of the first
                                    // section, this time for the spouse, keeping the same column
                                    // order per tax.
                                    nuovapagina.AggiuntiTesto(17, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(28, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImportoRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(42, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(54, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(17, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                                    nuovapagina.AggiuntiTesto(28, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImportoRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(42, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(54, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(65, 10, formattavalore(dettaglio.AddRegionaleAPConiugeCodiceRegione, 2));
                                    nuovapagina.AggiuntiTesto(17, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(28, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(42, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(54, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(65, 13, dettaglio.SaldoAddComunAPConiugeCodiceComune);
                                    nuovapagina.AggiuntiTesto(17, 16, formattavalore(dettaglio.CedolareConiugeImpostaTrat, 8));
                                    nuovapagina.AggiuntiTesto(28, 16, formattavalore(dettaglio.CedolareSeccaConiugeImpRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(42, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(54, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(17, 19, formattavalore(dettaglio.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(30, 19, formattavalore(dettaglio.ImpostaSostPremiConiugeNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(48, 19, formattavalore(dettaglio.AccontoTassSepConiugeImpostaTrattenuta, 8));
                                    nuovapagina.AggiuntiTesto(61, 19, formattavalore(dettaglio.AccontoTassSeparataConiugeNonTrattenuto, 8));
                                    nuovapagina.AggiuntiTesto(17, 22, formattavalore(dettaglio.PrimoAccontoIrpefConiuge, 8));
                                    nuovapagina.AggiuntiTesto(27, 22, formattavalore(dettaglio.SecondoAccontoIrpefConiuge, 8));
                                    nuovapagina.AggiuntiTesto(38, 22, formattavalore(dettaglio.swMinorAccontoIrpefConiuge));
                                    nuovapagina.AggiuntiTesto(41, 22, formattavalore(dettaglio.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    nuovapagina.AggiuntiTesto(53, 22, dettaglio.AccontoAddizComConiugeCodiceComune);
                                    nuovapagina.AggiuntiTesto(62, 22, formattavalore(dettaglio.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    nuovapagina.AggiuntiTesto(17, 25, formattavalore(dettaglio.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    nuovapagina.AggiuntiTesto(30, 25, formattavalore(dettaglio.swMinorAccontoCedolareConiuge));
                                    nuovapagina.AggiuntiTesto(36, 25, formattavalore(dettaglio.AccontiSospesiConiuge, 8));
                                    nuovapagina.AggiuntiTesto(49, 25, formattavalore(dettaglio.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    nuovapagina.AggiuntiTesto(62, 25, formattavalore(dettaglio.CedolareSeccaAccontiSospesiConiuge, 8));
                                    // Six charges in two rows of three. Each is a code (argument
                                    // 1) followed by its amount (8): codes sit at x 17, 32 and 47,
                                    // and each amount sits 4 units to the right of its code.
                                    nuovapagina.AggiuntiTesto(17, 27, formattavalore(dettaglio.CodiceOnere1, 1));
                                    nuovapagina.AggiuntiTesto(21, 27, formattavalore(dettaglio.ImportoOnere1, 8));
                                    nuovapagina.AggiuntiTesto(32, 27, formattavalore(dettaglio.CodiceOnere2, 1));
                                    nuovapagina.AggiuntiTesto(36, 27, formattavalore(dettaglio.ImportoOnere2, 8));
                                    nuovapagina.AggiuntiTesto(47, 27, formattavalore(dettaglio.CodiceOnere3, 1));
                                    nuovapagina.AggiuntiTesto(51, 27, formattavalore(dettaglio.ImportoOnere3, 8));
                                    nuovapagina.AggiuntiTesto(17, 29, formattavalore(dettaglio.CodiceOnere4, 1));
                                    nuovapagina.AggiuntiTesto(21, 29, formattavalore(dettaglio.ImportoOnere4, 8));
                                    nuovapagina.AggiuntiTesto(32, 29, formattavalore(dettaglio.CodiceOnere5, 1));
                                    nuovapagina.AggiuntiTesto(36, 29, formattavalore(dettaglio.ImportoOnere5, 8));
                                    nuovapagina.AggiuntiTesto(47, 29, formattavalore(dettaglio.CodiceOnere6, 1));
                                    nuovapagina.AggiuntiTesto(51, 29, formattavalore(dettaglio.ImportoOnere6, 8));
                                    // Rows 32 to 38 carry gross tax, deductions, rent credits,
                                    // total deductions and net tax on a grid at x 17, 31, 45 and
                                    // 59.
                                    nuovapagina.AggiuntiTesto(17, 32, formattavalore(dettaglio.ImpostaLorda, 8));
                                    nuovapagina.AggiuntiTesto(31, 32, formattavalore(dettaglio.DetrazioniFamiliari, 8));
                                    nuovapagina.AggiuntiTesto(45, 32, formattavalore(dettaglio.DetrazioniLavoroDipendente, 8));
                                    nuovapagina.AggiuntiTesto(17, 35, formattavalore(dettaglio.DetrazioniOneri, 8));
                                    nuovapagina.AggiuntiTesto(31, 35, formattavalore(dettaglio.DetrazioniCanoniLocazione, 8));
                                    nuovapagina.AggiuntiTesto(45, 35, formattavalore(dettaglio.CreditoPerCanoni, 8));
                                    nuovapagina.AggiuntiTesto(59, 35, formattavalore(dettaglio.CreditoPerCanoniNonRiconosciuto, 8));
                                    nuovapagina.AggiuntiTesto(17, 38, formattavalore(dettaglio.CreditoPerCanoniRecuperato, 8));
                                    nuovapagina.AggiuntiTesto(31, 38, formattavalore(dettaglio.TotaleDetrazioni, 8));
                                    nuovapagina.AggiuntiTesto(45, 38, formattavalore(dettaglio.ImpostaNetta, 8));
                                    nuovapagina.AggiuntiTesto(59, 38, formattavalore(dettaglio.CreditoImpostaEstero, 8));
                                    // CodiceEstero goes in as raw text. The year takes argument 4,
                                    // RedditoEstero 8 and ImpostaEstero 4.
                                    nuovapagina.AggiuntiTesto(17, 41, dettaglio.CodiceEstero);
                                    nuovapagina.AggiuntiTesto(31, 41, formattavalore(dettaglio.AnnoRedditoEstero, 4));
                                    nuovapagina.AggiuntiTesto(45, 41, formattavalore(dettaglio.RedditoEstero, 8));
                                    nuovapagina.AggiuntiTesto(59, 41, formattavalore(dettaglio.ImpostaEstero, 4));
                                    nuovapagina.AggiuntiTesto(17, 44, formattavalore(dettaglio.CreditoApeUtilizzato, 8));
                                    nuovapagina.AggiuntiTesto(31, 44, formattavalore(dettaglio.CreditoApeRimborsato, 8));
                                    nuovapagina.AggiuntiTesto(17, 47, formattavalore(dettaglio.CompensoCompartoSicurezza, 8));
                                    nuovapagina.AggiuntiTesto(31, 47, formattavalore(dettaglio.DetrazioneCompartoSicurezza, 8));
                                    nuovapagina.AggiuntiTesto(45, 47, formattavalore(dettaglio.DetrazioneNoCompartoSicurezza, 8));
                                    // Rows 52 and 55 hold treatment data: a one-character code,
                                    // then amounts. Row 55 ends with TrattamentoCodiceFiscale as
                                    // raw text.
                                    nuovapagina.AggiuntiTesto(16, 52, formattavalore(dettaglio.CodiceTrattamento, 1));
                                    nuovapagina.AggiuntiTesto(20, 52, formattavalore(dettaglio.TrattamentoErogato, 8));
                                    nuovapagina.AggiuntiTesto(30, 52, formattavalore(dettaglio.TrattamentoNonErogato, 8));
                                    nuovapagina.AggiuntiTesto(40, 52, formattavalore(dettaglio.TrattamentoRecuperatoNoRate, 8));
                                    nuovapagina.AggiuntiTesto(51, 52, formattavalore(dettaglio.TrattamentoRecuperatoRateizzato, 1));
                                    nuovapagina.AggiuntiTesto(62, 52, formattavalore(dettaglio.TrattamentoAPRecuperato, 1));
                                    nuovapagina.AggiuntiTesto(16, 55, formattavalore(dettaglio.CodiceTrattamentoAltro, 1));
                                    nuovapagina.AggiuntiTesto(20, 55, formattavalore(dettaglio.TrattamentoErogatoAltro, 8));
                                    nuovapagina.AggiuntiTesto(30, 55, formattavalore(dettaglio.TrattamentoNonErogatoAltro, 8));
                                    nuovapagina.AggiuntiTesto(40, 55, formattavalore(dettaglio.TrattamentoRecuperatoNoRateAltro, 8));
                                    nuovapagina.AggiuntiTesto(51, 55, formattavalore(dettaglio.TrattamentoRecuperatoRateizzatoAltro, 1));
                                    nuovapagina.AggiuntiTesto(52, 55, dettaglio.TrattamentoCodiceFiscale);

                                    // Third section: supplementary pension, deductible charges,
                                    // further income data, the tax-title block and separate
                                    // taxation.
                                    nuovapagina.NuovaPagina();
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Row 8 starts with the pension code (1) and two contribution
                                    // amounts (8). The fund registration date uses the
                                    // one-argument formattavalore.
                                    nuovapagina.AggiuntiTesto(17, 8, formattavalore(dettaglio.PrevidenzaComplementare, 1));
                                    nuovapagina.AggiuntiTesto(22, 8, formattavalore(dettaglio.ContibutiPrevCompEsclPunti1e2, 8));
                                    nuovapagina.AggiuntiTesto(35, 8, formattavalore(dettaglio.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    nuovapagina.AggiuntiTesto(61, 8, formattavalore(dettaglio.DataIscrizioneFondo));
                                    nuovapagina.AggiuntiTesto(17, 12, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazAnno, 1));
                                    nuovapagina.AggiuntiTesto(30, 12, formattavalore(dettaglio.ContibutiPrevCompEccedenti, 8));
                                    nuovapagina.AggiuntiTesto(43, 12, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    nuovapagina.AggiuntiTesto(56, 12, formattavalore(dettaglio.Differenziale, 8));
                                    nuovapagina.AggiuntiTesto(68, 12, formattavalore(dettaglio.AnniResidui, 4));
                                    nuovapagina.AggiuntiTesto(17, 15, formattavalore(dettaglio.PrevCompFamiliariACarico, 8));
                                    nuovapagina.AggiuntiTesto(30, 15, formattavalore(dettaglio.PrevCompFamiliariACaricoDedotti, 8));
                                    nuovapagina.AggiuntiTesto(43, 15, formattavalore(dettaglio.PrevCompFamiliariACaricoNonDedotti, 8));
                                    nuovapagina.AggiuntiTesto(54, 15, dettaglio.CodiceFiscFamiliareACarico);
                                    // Three fund tax codes at x 17, 34 and 51, written
                                    // unformatted.
                                    nuovapagina.AggiuntiTesto(17, 18, dettaglio.PrevidenzaCompCodiceFiscale1);
                                    nuovapagina.AggiuntiTesto(34, 18, dettaglio.PrevidenzaCompCodiceFiscale2);
                                    nuovapagina.AggiuntiTesto(51, 18, dettaglio.PrevidenzaCompCodiceFiscale3);
                                    nuovapagina.AggiuntiTesto(17, 21, formattavalore(dettaglio.TotaleOneriEsclusiPunti1e2, 8));
                                    // Three deductible-charge code and amount pairs on row 21.
                                    // Codes sit at 30, 44 and 58; amounts at 34, 49 and 63.
                                    nuovapagina.AggiuntiTesto(30, 21, formattavalore(dettaglio.CodiceOnereDeducibile1, 1));
                                    nuovapagina.AggiuntiTesto(34, 21, formattavalore(dettaglio.ImportoOnereDeducibile1, 8));
                                    nuovapagina.AggiuntiTesto(44, 21, formattavalore(dettaglio.CodiceOnereDeducibile2, 1));
                                    nuovapagina.AggiuntiTesto(49, 21, formattavalore(dettaglio.ImportoOnereDeducibile2, 8));
                                    nuovapagina.AggiuntiTesto(58, 21, formattavalore(dettaglio.CodiceOnereDeducibile3, 1));
                                    nuovapagina.AggiuntiTesto(63, 21, formattavalore(dettaglio.ImportoOnereDeducibile3, 8));
                                    nuovapagina.AggiuntiTesto(17, 24, formattavalore(dettaglio.OneriDeducibiliSommeRestituite, 8));
                                    nuovapagina.AggiuntiTesto(30, 24, formattavalore(dettaglio.OneriDeducibiliResiduoAnnoPrecedente, 8));
                                    nuovapagina.AggiuntiTesto(43, 24, formattavalore(dettaglio.TotaleOneriNoEsclusiPunti1e2, 8));
                                    nuovapagina.AggiuntiTesto(54, 24, formattavalore(dettaglio.ContributiEntiAssistenzialiDedotti, 8));
                                    nuovapagina.AggiuntiTesto(17, 27, formattavalore(dettaglio.ContributiEntiAssistenzialiNonDedotti, 8));
                                    nuovapagina.AggiuntiTesto(29, 27, dettaglio.CodiceFiscaleEnti);
                                    nuovapagina.AggiuntiTesto(42, 27, formattavalore(dettaglio.AssicurazioniSanitarie));
                                    // Row 31 starts at x 15 rather than 17, as several rows in
                                    // later sections also do.
                                    nuovapagina.AggiuntiTesto(15, 31, formattavalore(dettaglio.ContrTrattPensFrontalieri, 8));
                                    nuovapagina.AggiuntiTesto(23, 31, formattavalore(dettaglio.RedditiFrontalieriTD, 8));
                                    nuovapagina.AggiuntiTesto(33, 31, formattavalore(dettaglio.CampionePensioneOrfani, 8));
                                    nuovapagina.AggiuntiTesto(43, 31, formattavalore(dettaglio.GiorniMarittimi, 3));
                                    nuovapagina.AggiuntiTesto(51, 31, formattavalore(dettaglio.AltriRedditi, 3));
                                    nuovapagina.AggiuntiTesto(61, 31, formattavalore(dettaglio.PeriodoPensione, 3));
                                    // Exempt-income codes are raw text, each followed by its
                                    // amount formatted with 5.
                                    nuovapagina.AggiuntiTesto(17, 34, dettaglio.RedditiEsentiCodice);
                                    nuovapagina.AggiuntiTesto(20, 34, formattavalore(dettaglio.RedditiEsenti, 5));
                                    nuovapagina.AggiuntiTesto(28, 34, dettaglio.RedditiEsentiCodice2);
                                    nuovapagina.AggiuntiTesto(32, 34, formattavalore(dettaglio.RedditiEsenti2, 5));
                                    nuovapagina.AggiuntiTesto(42, 34, formattavalore(dettaglio.AnnoBonusStockOption, 4));
                                    nuovapagina.AggiuntiTesto(48, 34, formattavalore(dettaglio.EccedenzaBonusStockOption, 5));
                                    nuovapagina.AggiuntiTesto(57, 34, formattavalore(dettaglio.RitenuteBonusStockOption, 5));
                                    // Row 37 ends with CasiParticolari as raw text after the
                                    // one-argument flag at 48.
                                    nuovapagina.AggiuntiTesto(16, 37, formattavalore(dettaglio.IrpefPost2802AnnoPrec, 8));
                                    nuovapagina.AggiuntiTesto(28, 37, formattavalore(dettaglio.IrpefPost2802, 8));
                                    nuovapagina.AggiuntiTesto(37, 37, formattavalore(dettaglio.IrpefDaVersare, 8));
                                    nuovapagina.AggiuntiTesto(48, 37, formattavalore(dettaglio.ApplicazioneMaggioreRitenuta));
                                    nuovapagina.AggiuntiTesto(53, 37, dettaglio.CasiParticolari);
                                    nuovapagina.AggiuntiTesto(16, 40, formattavalore(dettaglio.ErogazioneNatura, 8));
                                    nuovapagina.AggiuntiTesto(26, 40, formattavalore(dettaglio.ErogazioneNaturaFigliaCarico, 8));
                                    nuovapagina.AggiuntiTesto(36, 40, formattavalore(dettaglio.BonusCarburante, 8));
                                    nuovapagina.AggiuntiTesto(45, 40, formattavalore(dettaglio.AltriDatiSommeRestituite, 8));
                                    nuovapagina.AggiuntiTesto(53, 40, formattavalore(dettaglio.AltriDatiNASPI, 8));
                                    nuovapagina.AggiuntiTesto(61, 40, formattavalore(dettaglio.TrattamentoIntegrativoSpeciale, 8));
                                    // Rows 44 to 49 hold the tax-title block: totals first, then
                                    // cause, other income, title, withholdings, years and months
                                    // of participation, rate, dates and a tax code.
                                    nuovapagina.AggiuntiTesto(17, 44, formattavalore(dettaglio.TitoloImpostaTotaleRedditi, 8));
                                    nuovapagina.AggiuntiTesto(33, 44, formattavalore(dettaglio.TitoloImpostaTotaleRitenute, 8));
                                    nuovapagina.AggiuntiTesto(49, 44, formattavalore(dettaglio.TitoloImpostaTotaleIrpefSospesa, 8));
                                    nuovapagina.AggiuntiTesto(17, 46, formattavalore(dettaglio.TitoloImpostaCausale, 1));
                                    nuovapagina.AggiuntiTesto(22, 46, formattavalore(dettaglio.TitoloImpostaRedditiAltro, 8));
                                    nuovapagina.AggiuntiTesto(34, 46, dettaglio.TitoloImpostaTitolo);
                                    nuovapagina.AggiuntiTesto(39, 46, formattavalore(dettaglio.TitoloImpostaRitenuteAltro, 8));
                                    nuovapagina.AggiuntiTesto(51, 46, formattavalore(dettaglio.TitoloImpostaRitenuteSospeseAltro, 2));
                                    nuovapagina.AggiuntiTesto(62, 46, formattavalore(dettaglio.TitoloImpostaAnniPartecipazione, 2));
                                    nuovapagina.AggiuntiTesto(65, 46, formattavalore(dettaglio.TitoloImpostaMesiPartecipazione, 2));
                                    nuovapagina.AggiuntiTesto(16, 49, formattavalore(dettaglio.TitoloImpostaAliquota, 5));
                                    nuovapagina.AggiuntiTesto(20, 49, formattavalore(dettaglio.TitoloImpostaAnticReintegrate, 8));
                                    nuovapagina.AggiuntiTesto(29, 49, formattavalore(dettaglio.TitoloImpostaGiorni, 2));
                                    nuovapagina.AggiuntiTesto(34, 49, formattavalore(dettaglio.TitoloImpostaInizio));
                                    nuovapagina.AggiuntiTesto(44, 49, formattavalore(dettaglio.TitoloImpostaFine));
                                    nuovapagina.AggiuntiTesto(56, 49, dettaglio.TitoloImpostaCodiceFiscale);
                                    // Rows 52 and 54 hold the LSU amounts at x 17, 33, 47 and 60.
                                    nuovapagina.AggiuntiTesto(17, 52, formattavalore(dettaglio.LSUQuotaEsente, 8));
                                    nuovapagina.AggiuntiTesto(33, 52, formattavalore(dettaglio.LSUQuotaImponibile, 8));
                                    nuovapagina.AggiuntiTesto(47, 52, formattavalore(dettaglio.LSURitenuteIrpef, 8));
                                    nuovapagina.AggiuntiTesto(60, 52, formattavalore(dettaglio.LSUAddizionaleRegionale, 8));
                                    nuovapagina.AggiuntiTesto(17, 54, formattavalore(dettaglio.LSUIrpefSospesa, 8));
                                    nuovapagina.AggiuntiTesto(33, 54, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesa, 8));
                                    // Rows 59 to 68 hold separate-taxation data. Row 68 ends with
                                    // the other party's tax code at x 35.
                                    nuovapagina.AggiuntiTesto(17, 59, formattavalore(dettaglio.TassSeparataCompensiDetrazioni, 8));
                                    nuovapagina.AggiuntiTesto(32, 59, formattavalore(dettaglio.TassSeparataCompensiNoDetrazioni, 8));
                                    nuovapagina.AggiuntiTesto(47, 59, formattavalore(dettaglio.TassSeparataRitenute, 8));
                                    nuovapagina.AggiuntiTesto(62, 59, formattavalore(dettaglio.TassSeparataRitenuteSospese, 8));
                                    nuovapagina.AggiuntiTesto(17, 62, formattavalore(dettaglio.TassSeparataSicurezza, 8));
                                    nuovapagina.AggiuntiTesto(31, 62, formattavalore(dettaglio.TassSeparataSicurezzaDetrazioni, 8));
                                    nuovapagina.AggiuntiTesto(45, 62, formattavalore(dettaglio.TassSeparataAnnoSuccessione, 4));
                                    nuovapagina.AggiuntiTesto(62, 62, formattavalore(dettaglio.TassSeparataCompensiAltroDetrazioni, 8));
                                    nuovapagina.AggiuntiTesto(17, 65, formattavalore(dettaglio.TassSeparataCompensiAltroNoDetrazioni, 8));
                                    nuovapagina.AggiuntiTesto(31, 65, formattavalore(dettaglio.TassSeparataRitentuteAltro, 8));
                                    nuovapagina.AggiuntiTesto(45, 65, formattavalore(dettaglio.TassSeparataRitentuteAltroSospese, 8));
                                    nuovapagina.AggiuntiTesto(62, 65, formattavalore(dettaglio.TassSeparataDetrazioniAltro, 8));
                                    nuovapagina.AggiuntiTesto(17, 68, formattavalore(dettaglio.TassSeparataPeriodoImpostaAltro, 4));
                                    nuovapagina.AggiuntiTesto(35, 68, dettaglio.TassSeparataCodiceFiscaleAltro);

                                    // Fourth section: income from other employers, their
                                    // withholdings, productivity premiums and tips.
                                    nuovapagina.NuovaPagina();
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Five amounts on row 8 at x 17, 28, 39, 50 and 61, eleven
                                    // units apart. Rows 10 and 12 reuse the same grid for the
                                    // adjusted income.
                                    nuovapagina.AggiuntiTesto(17, 8, formattavalore(dettaglio.RedditoCompresoPunto1, 8));
                                    nuovapagina.AggiuntiTesto(28, 8, formattavalore(dettaglio.RedditoCompresoPunto2, 8));
                                    nuovapagina.AggiuntiTesto(39, 8, formattavalore(dettaglio.RedditoCompresoPunto3, 8));
                                    nuovapagina.AggiuntiTesto(50, 8, formattavalore(dettaglio.RedditoCompresoPunto4, 8));
                                    nuovapagina.AggiuntiTesto(61, 8, formattavalore(dettaglio.RedditoCompresoPunto5, 8));
                                    nuovapagina.AggiuntiTesto(17, 10, dettaglio.CodiceFiscaleAltro);
                                    nuovapagina.AggiuntiTesto(45, 10, dettaglio.TipoPassaggio);
                                    nuovapagina.AggiuntiTesto(50, 10, formattavalore(dettaglio.RedditoConguagliato, 8));
                                    nuovapagina.AggiuntiTesto(61, 10, formattavalore(dettaglio.RedditoConguagliato2, 8));
                                    nuovapagina.AggiuntiTesto(17, 12, formattavalore(dettaglio.RedditoConguagliato3, 8));
                                    nuovapagina.AggiuntiTesto(28, 12, formattavalore(dettaglio.RedditoConguagliato4, 8));
                                    nuovapagina.AggiuntiTesto(39, 12, formattavalore(dettaglio.RedditoConguagliato5, 8));
                                    nuovapagina.AggiuntiTesto(50, 12, formattavalore(dettaglio.RitenuteAltro, 8));
                                    nuovapagina.AggiuntiTesto(17, 14, formattavalore(dettaglio.AddizionaleRegionaleAltro, 8));
                                    nuovapagina.AggiuntiTesto(28, 14, formattavalore(dettaglio.AddizionaleComunaleAccontoAltro, 8));
                                    nuovapagina.AggiuntiTesto(39, 14, formattavalore(dettaglio.AddizionaleComunaleSaldoAltro, 8));
                                    nuovapagina.AggiuntiTesto(17, 16, formattavalore(dettaglio.RitenuteSospeseAltro, 8));
                                    nuovapagina.AggiuntiTesto(28, 16, formattavalore(dettaglio.AddizionaleRegionaleSospesaAltro, 8));
                                    nuovapagina.AggiuntiTesto(39, 16, formattavalore(dettaglio.AddizionaleComunaleAccontoSospesaAltro, 8));
                                    nuovapagina.AggiuntiTesto(50, 16, formattavalore(dettaglio.AddizionaleComunaleSospesaAltro, 8));
                                    nuovapagina.AggiuntiTesto(17, 19, dettaglio.RedditiEsentiCodice1Altro);
                                    nuovapagina.AggiuntiTesto(21, 19, formattavalore(dettaglio.RedditiEsentiAmmontare1Altro, 8));
                                    nuovapagina.AggiuntiTesto(31, 19, dettaglio.RedditiEsentiCodice2Altro);
                                    nuovapagina.AggiuntiTesto(35, 19, formattavalore(dettaglio.RedditiEsentiAmmontare2Altro, 8));
                                    nuovapagina.AggiuntiTesto(17, 22, formattavalore(dettaglio.LSUQuotaEsenteAltro, 8));
                                    nuovapagina.AggiuntiTesto(32, 22, formattavalore(dettaglio.LSUQuotaImponibileAltro, 8));
                                    nuovapagina.AggiuntiTesto(45, 22, formattavalore(dettaglio.LSURitenuteIrpefAltro, 8));
                                    nuovapagina.AggiuntiTesto(61, 22, formattavalore(dettaglio.LSUAddizionaleRegionaleAltro, 8));
                                    nuovapagina.AggiuntiTesto(17, 24, formattavalore(dettaglio.LSUIrpefSospesaAltro, 8));
                                    nuovapagina.AggiuntiTesto(27, 24, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesaAltro, 8));
                                    // Two premium blocks, rows 27 to 33 and rows 36 to 42, share
                                    // one layout: a code (2), amounts (8), and the fuel bonus
                                    // alone at x 15 on the last row of each block.
                                    nuovapagina.AggiuntiTesto(17, 27, formattavalore(dettaglio.PremiCodice, 2));
                                    nuovapagina.AggiuntiTesto(22, 27, formattavalore(dettaglio.PremiAssoggettati, 8));
                                    nuovapagina.AggiuntiTesto(32, 27, formattavalore(dettaglio.PremiBenefit, 8));
                                    nuovapagina.AggiuntiTesto(43, 27, formattavalore(dettaglio.PremiBenefitPensioneComp, 8));
                                    nuovapagina.AggiuntiTesto(52, 27, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria, 8));
                                    nuovapagina.AggiuntiTesto(62, 27, formattavalore(dettaglio.ImpostaSostitutiva, 8));
                                    nuovapagina.AggiuntiTesto(15, 30, formattavalore(dettaglio.ImpostaSostitutivaSospesa, 8));
                                    nuovapagina.AggiuntiTesto(25, 30, formattavalore(dettaglio.PremiTassazioneOrdinaria, 8));
                                    nuovapagina.AggiuntiTesto(33, 30, formattavalore(dettaglio.PremiBenefitArticolo51, 8));
                                    nuovapagina.AggiuntiTesto(43, 30, formattavalore(dettaglio.PremiBenefitComma3, 8));
                                    nuovapagina.AggiuntiTesto(51, 30, formattavalore(dettaglio.PremiBenefitComma3FigliaCarico, 8));
                                    nuovapagina.AggiuntiTesto(62, 30, formattavalore(dettaglio.PremiBenefitLaurea, 8));
                                    nuovapagina.AggiuntiTesto(15, 33, formattavalore(dettaglio.PremiBenefitBonusCarburante, 8));
                                    nuovapagina.AggiuntiTesto(17, 36, formattavalore(dettaglio.PremiCodice2, 2));
                                    nuovapagina.AggiuntiTesto(22, 36, formattavalore(dettaglio.PremiAssoggettati2, 8));
                                    nuovapagina.AggiuntiTesto(32, 36, formattavalore(dettaglio.PremiBenefit2, 8));
                                    nuovapagina.AggiuntiTesto(43, 36, formattavalore(dettaglio.PremiBenefitPensioneComp2, 8));
                                    nuovapagina.AggiuntiTesto(52, 36, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria2, 8));
                                    nuovapagina.AggiuntiTesto(62, 36, formattavalore(dettaglio.ImpostaSostitutiva2, 8));
                                    nuovapagina.AggiuntiTesto(15, 39, formattavalore(dettaglio.ImpostaSostitutivaSospesa2, 8));
                                    nuovapagina.AggiuntiTesto(25, 39, formattavalore(dettaglio.PremiTassazioneOrdinaria2, 8));
                                    nuovapagina.AggiuntiTesto(34, 39, formattavalore(dettaglio.PremiBenefit2Articolo51, 8));
                                    nuovapagina.AggiuntiTesto(42, 39, formattavalore(dettaglio.PremiBenefit2Comma3, 8));
                                    nuovapagina.AggiuntiTesto(52, 39, formattavalore(dettaglio.PremiBenefit2Comma3FigliaCarico, 8));
                                    nuovapagina.AggiuntiTesto(62, 39, formattavalore(dettaglio.PremiBenefit2Laurea, 8));
                                    nuovapagina.AggiuntiTesto(15, 42, formattavalore(dettaglio.PremiBenefit2BonusCarburante, 8));
                                    // From row 46 on, the figures come from another party.
                                    // PremiCodiceFiscale sits at x 43 and PremiCodiceAltro at x
                                    // 67.
                                    nuovapagina.AggiuntiTesto(16, 46, formattavalore(dettaglio.DaSostitutivaAOrdinariaAltro, 8));
                                    nuovapagina.AggiuntiTesto(28, 46, formattavalore(dettaglio.DaOrdinariaASostitutivaAltro, 8));
                                    nuovapagina.AggiuntiTesto(43, 46, dettaglio.PremiCodiceFiscale);
                                    nuovapagina.AggiuntiTesto(67, 46, formattavalore(dettaglio.PremiCodiceAltro, 2));
                                    // From row 49 on, several amounts use argument 2 rather than
                                    // 8.
                                    nuovapagina.AggiuntiTesto(16, 49, formattavalore(dettaglio.PremiAssoggettatiAltro, 8));
                                    nuovapagina.AggiuntiTesto(34, 49, formattavalore(dettaglio.PremiBenefitAltro, 2));
                                    nuovapagina.AggiuntiTesto(46, 49, formattavalore(dettaglio.ImpostaSostitutivaAltro, 2));
                                    nuovapagina.AggiuntiTesto(61, 49, formattavalore(dettaglio.ImpostaSostitutivaSospesaAltro, 2));
                                    nuovapagina.AggiuntiTesto(16, 52, formattavalore(dettaglio.PremiTassazioneOrdinariaAltro, 2));
                                    nuovapagina.AggiuntiTesto(34, 52, formattavalore(dettaglio.PremiBenefitArticolo51Altro, 2));
                                    nuovapagina.AggiuntiTesto(46, 52, formattavalore(dettaglio.PremiBenefitNaturaAltro, 2));
                                    nuovapagina.AggiuntiTesto(16, 55, formattavalore(dettaglio.PremiBenefitFormePensAP, 2));
                                    nuovapagina.AggiuntiTesto(36, 55, formattavalore(dettaglio.PremiBenefitCtrAssistAP, 2));
                                    // Tips are on three rows. Row 58 is this employer, row 62
                                    // holds the transfers and a tax code, and row 65 holds the
                                    // other party's figures at the same x positions as row 58.
                                    nuovapagina.AggiuntiTesto(15, 58, formattavalore(dettaglio.RedditoTuristico, 8));
                                    nuovapagina.AggiuntiTesto(25, 58, formattavalore(dettaglio.ManceAssoggettate, 8));
                                    nuovapagina.AggiuntiTesto(34, 58, formattavalore(dettaglio.ManceImpostaSostitutiva, 8));
                                    nuovapagina.AggiuntiTesto(42, 58, formattavalore(dettaglio.ManceImpostaSostitutivaSospesa, 8));
                                    nuovapagina.AggiuntiTesto(52, 58, formattavalore(dettaglio.ManceOrdinaria, 8));
                                    nuovapagina.AggiuntiTesto(17, 62, formattavalore(dettaglio.ManceSostOrdAltro, 8));
                                    nuovapagina.AggiuntiTesto(30, 62, formattavalore(dettaglio.ManceOrdSostAltro, 8));
                                    nuovapagina.AggiuntiTesto(45, 62, dettaglio.ManceCodiceFiscale);
                                    nuovapagina.AggiuntiTesto(15, 65, formattavalore(dettaglio.RedditoTuristicoAltro, 8));
                                    nuovapagina.AggiuntiTesto(25, 65, formattavalore(dettaglio.ManceAssoggettateAltro, 8));
                                    nuovapagina.AggiuntiTesto(34, 65, formattavalore(dettaglio.ManceImpostaSostitutivaAltro, 8));
                                    nuovapagina.AggiuntiTesto(42, 65, formattavalore(dettaglio.ManceImpostaSostitutivaSospesaAltro, 8));
                                    nuovapagina.AggiuntiTesto(52, 65, formattavalore(dettaglio.ManceOrdinariaAltro, 8));
                                    // Extraordinary operations close the section: a tax code at 16
                                    // and two flags at 48 and 58.
                                    nuovapagina.AggiuntiTesto(16, 68, dettaglio.OperazioniStraordinarieCodiceFiscale);
                                    nuovapagina.AggiuntiTesto(48, 68, formattavalore(dettaglio.OperazioniStraordinarieVedereIstruzioni));
                                    nuovapagina.AggiuntiTesto(58, 68, formattavalore(dettaglio.OperazioniStraordinarieNonContinuativo));

                                    // Fifth section, family members first. Its header fields are
                                    // written after the family rows rather than at the start.
                                    nuovapagina.NuovaPagina();
                                    // Row 7 is the spouse: a flag, the tax code and the months
                                    // (2).
                                    nuovapagina.AggiuntiTesto(18, 7, formattavalore(dettaglio.FamiliariswConiuge));
                                    nuovapagina.AggiuntiTesto(33, 7, dettaglio.FamiliariConiugeCodiceFiscale);
                                    nuovapagina.AggiuntiTesto(54, 7, formattavalore(dettaglio.FamiliariConiugeMesiCarico, 2));
                                    // Row 8 is the first child: a flag, a disability flag, the tax
                                    // code, months, a deduction percentage (3), an alternative
                                    // flag and a value at x 67 (3).
                                    nuovapagina.AggiuntiTesto(18, 8, formattavalore(dettaglio.FamiliariswPrimoFiglio));
                                    nuovapagina.AggiuntiTesto(27, 8, formattavalore(dettaglio.FamiliariswPrimoFiglioDisabile));
                                    nuovapagina.AggiuntiTesto(33, 8, dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                                    nuovapagina.AggiuntiTesto(54, 8, formattavalore(dettaglio.FamiliariPrimoFiglioMesiCarico, 2));
                                    nuovapagina.AggiuntiTesto(58, 8, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetrazione, 3));
                                    nuovapagina.AggiuntiTesto(64, 8, formattavalore(dettaglio.FamiliariAltroPercDetraAlternativa));
                                    nuovapagina.AggiuntiTesto(67, 8, formattavalore(dettaglio.FamiliariPrimoFiglioMarzo, 3));
                                    // Row 9 is the first other family member: child flag at 18,
                                    // other-relative flag at 22, disability at 27, then the same
                                    // columns as row 8 from x 33.
                                    nuovapagina.AggiuntiTesto(18, 9, formattavalore(dettaglio.FamiliariAltroswFiglio));
                                    nuovapagina.AggiuntiTesto(22, 9, formattavalore(dettaglio.FamiliariAltroswAltroFamiliare));
                                    nuovapagina.AggiuntiTesto(27, 9, formattavalore(dettaglio.FamiliariAltroswDisabile));
                                    nuovapagina.AggiuntiTesto(33, 9, dettaglio.FamiliariAltroCodiceFiscale);
                                    nuovapagina.AggiuntiTesto(54, 9, formattavalore(dettaglio.FamiliariAltroMesiCarico, 2));
                                    nuovapagina.AggiuntiTesto(58, 9, formattavalore(dettaglio.FamiliariAltroPercDetrazione, 3));
                                    nuovapagina.AggiuntiTesto(64, 9, formattavalore(dettaglio.FamiliariAltroPercDetraAlternativa));
                                    nuovapagina.AggiuntiTesto(67, 9, formattavalore(dettaglio.FamiliariAltroMarzo, 3));
                                    // Family members 4 to 9 are read by name through reflection,
                                    // with contafigli as the suffix. Each goes on row 9 +
                                    // contafigli - 3, so member 4 lands on row 10 and member 9 on
                                    // row 15, continuing below row 9.
                                    for (int contafigli = 4; contafigli < 10; contafigli++)
                                    {
                                        // GetProperty returns null for a name that does not exist,
                                        // so every suffixed property must exist on Lddettaglio770
                                        // or the GetValue call fails. "as bool?" gives null when
                                        // the value has another type. Flags are read as bool?, the
                                        // tax code as string, months and the value at 67 as int?,
                                        // and the percentage as decimal?.
                                        nuovapagina.AggiuntiTesto(18, 9 + contafigli - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + contafigli.ToString()).GetValue(dettaglio, null) as bool?));
                                        nuovapagina.AggiuntiTesto(22, 9 + contafigli - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + contafigli.ToString()).GetValue(dettaglio, null) as bool?));
                                        nuovapagina.AggiuntiTesto(27, 9 + contafigli - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + contafigli.ToString()).GetValue(dettaglio, null) as bool?));
                                        nuovapagina.AggiuntiTesto(33, 9 + contafigli - 3, dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + contafigli.ToString()).GetValue(dettaglio, null) as string);
                                        nuovapagina.AggiuntiTesto(54, 9 + contafigli - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + contafigli.ToString()).GetValue(dettaglio, null) as int?, 2));
                                        nuovapagina.AggiuntiTesto(58, 9 + contafigli - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + contafigli.ToString()).GetValue(dettaglio, null) as decimal?, 3));
                                        nuovapagina.AggiuntiTesto(64, 9 + contafigli - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + contafigli.ToString()).GetValue(dettaglio, null) as bool?));
                                        nuovapagina.AggiuntiTesto(67, 9 + contafigli - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroMarzo" + contafigli.ToString()).GetValue(dettaglio, null) as int?, 3));
                                    }
                                    // Header fields for this section, written after the family
                                    // rows.
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Rows 19 to 27 hold reimbursed goods: year (4), two codes
                                    // (2), amount (8), then a tax code and an employee flag. Rows
                                    // 25 and 27 repeat the layout for the other party.
                                    nuovapagina.AggiuntiTesto(17, 19, formattavalore(dettaglio.RimborsiBeniAnno, 4));
                                    nuovapagina.AggiuntiTesto(29, 19, formattavalore(dettaglio.RimborsiBeniCodiceDetraibile, 2));
                                    nuovapagina.AggiuntiTesto(38, 19, formattavalore(dettaglio.RimborsiBeniCodiceDeducibile, 2));
                                    nuovapagina.AggiuntiTesto(44, 19, formattavalore(dettaglio.RimborsiBeniImporto, 8));
                                    nuovapagina.AggiuntiTesto(17, 21, dettaglio.RimborsiBeniCodiceFiscale);
                                    nuovapagina.AggiuntiTesto(45, 21, formattavalore(dettaglio.RimborsiBeniswDipendente));
                                    nuovapagina.AggiuntiTesto(17, 23, dettaglio.RimborsiBeniCodiceFiscaleAltro);
                                    nuovapagina.AggiuntiTesto(17, 25, formattavalore(dettaglio.RimborsiBeniAnnoAltro, 4));
                                    nuovapagina.AggiuntiTesto(29, 25, formattavalore(dettaglio.RimborsiBeniCodiceDetraibileAltro, 2));
                                    nuovapagina.AggiuntiTesto(37, 25, formattavalore(dettaglio.RimborsiBeniCodiceDeducibileAltro, 2));
                                    nuovapagina.AggiuntiTesto(44, 25, formattavalore(dettaglio.RimborsiBeniImportoAltro, 8));
                                    nuovapagina.AggiuntiTesto(17, 27, dettaglio.RimborsiBeniCodiceFiscaleSpesaAltro);
                                    nuovapagina.AggiuntiTesto(45, 27, formattavalore(dettaglio.RimborsiBeniswDipendenteAltro));
                                    // Three code and amount pairs of particular types on row 30.
                                    nuovapagina.AggiuntiTesto(16, 30, formattavalore(dettaglio.ParticolariTipologieCodice, 2));
                                    nuovapagina.AggiuntiTesto(23, 30, formattavalore(dettaglio.ParticolariTipologieImporto, 8));
                                    nuovapagina.AggiuntiTesto(32, 30, formattavalore(dettaglio.ParticolariTipologieCodice2, 2));
                                    nuovapagina.AggiuntiTesto(38, 30, formattavalore(dettaglio.ParticolariTipologieImporto2, 8));
                                    nuovapagina.AggiuntiTesto(49, 30, formattavalore(dettaglio.ParticolariTipologieCodice3, 2));
                                    nuovapagina.AggiuntiTesto(53, 30, formattavalore(dettaglio.ParticolariTipologieImporto3, 8));
                                    // Row 47 holds sports work income: three amounts for permanent
                                    // contracts and three for fixed-term contracts, from x 15 to
                                    // 58.
                                    nuovapagina.AggiuntiTesto(15, 47, formattavalore(dettaglio.LavSportRedditoTI, 8));
                                    nuovapagina.AggiuntiTesto(23, 47, formattavalore(dettaglio.LavSportRedditoTIU23, 8));
                                    nuovapagina.AggiuntiTesto(31, 47, formattavalore(dettaglio.LavSportRedditoTIPunto1, 8));
                                    nuovapagina.AggiuntiTesto(42, 47, formattavalore(dettaglio.LavSportRedditoTD, 8));
                                    nuovapagina.AggiuntiTesto(50, 47, formattavalore(dettaglio.LavSportRedditoTDU23, 8));
                                    nuovapagina.AggiuntiTesto(58, 47, formattavalore(dettaglio.LavSportRedditoTDPunto2, 8));

                                    // Sixth section: social security data for the main body,
                                    // public-sector funds, collaborators and sports workers.
                                    nuovapagina.NuovaPagina();
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Row 7 holds the company number as raw text, two body flags,
                                    // then three amounts with argument 10.
                                    nuovapagina.AggiuntiTesto(16, 7, dettaglio.DatiPrevidenzialiMatricolaAzienda);
                                    nuovapagina.AggiuntiTesto(29, 7, formattavalore(dettaglio.DatiPrevidenzialiswINPS));
                                    nuovapagina.AggiuntiTesto(34, 7, formattavalore(dettaglio.DatiPrevidenzialiswAltroEnte));
                                    nuovapagina.AggiuntiTesto(38, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    nuovapagina.AggiuntiTesto(50, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibileIVS, 10));
                                    nuovapagina.AggiuntiTesto(60, 7, formattavalore(dettaglio.DatiPrevidenzialiContributiTrattenuti, 10));
                                    // Row 10 holds an all-months flag at 16 and one flag per month
                                    // from 18 to 39. Some calls pass three more arguments to
                                    // AggiuntiTesto (2, 1, -1 or -2, then 0 and false) and the
                                    // others do not. The same mix, with its own values per month,
                                    // recurs on rows 29, 32, 35, 41 and 48.
                                    nuovapagina.AggiuntiTesto(16, 10, formattavalore(dettaglio.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(18, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    nuovapagina.AggiuntiTesto(20, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens02));
                                    nuovapagina.AggiuntiTesto(22, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    nuovapagina.AggiuntiTesto(24, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(25, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(27, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens06));
                                    nuovapagina.AggiuntiTesto(29, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens07));
                                    nuovapagina.AggiuntiTesto(31, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens08));
                                    nuovapagina.AggiuntiTesto(33, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(35, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(37, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens11));
                                    nuovapagina.AggiuntiTesto(39, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens12));
                                    // Row 14 holds the administration tax code and two identifiers
                                    // as raw text, a flag, the fund fields with arguments 1 or 4,
                                    // and the reference year (4).
                                    nuovapagina.AggiuntiTesto(16, 14, dettaglio.INPDAPCodiceFiscaleAmministrazione);
                                    nuovapagina.AggiuntiTesto(34, 14, dettaglio.INPDAPCodiceIdentificativo);
                                    nuovapagina.AggiuntiTesto(45, 14, formattavalore(dettaglio.NoiPaDichiarante));
                                    nuovapagina.AggiuntiTesto(44, 14, dettaglio.INPDAPCodiceIdentificativoMEF);
                                    nuovapagina.AggiuntiTesto(50, 14, formattavalore(dettaglio.INPDAPCassaPensionistica, 1));
                                    nuovapagina.AggiuntiTesto(51, 14, formattavalore(dettaglio.INPDAPCassaPrevidenziale, 4));
                                    nuovapagina.AggiuntiTesto(57, 14, formattavalore(dettaglio.INPDAPCassaCredito, 1));
                                    nuovapagina.AggiuntiTesto(59, 14, formattavalore(dettaglio.INPDAPCassaENPDEP, 1));
                                    nuovapagina.AggiuntiTesto(61, 14, formattavalore(dettaglio.INPDAPCassaENAM, 1));
                                    nuovapagina.AggiuntiTesto(66, 14, formattavalore(dettaglio.INPDAPAnnoRiferimento, 4));
                                    // Rows 17 to 26 hold taxable amounts and contributions for
                                    // each fund. There are five per row at x 16, 27, 38, 50 and
                                    // 60, all with argument 10; row 26 has four.
                                    nuovapagina.AggiuntiTesto(16, 17, formattavalore(dettaglio.INPDAPImponibilePensionistico, 10));
                                    nuovapagina.AggiuntiTesto(27, 17, formattavalore(dettaglio.INPDAPContributiPensionistici, 10));
                                    nuovapagina.AggiuntiTesto(38, 17, formattavalore(dettaglio.INPDAPContributiPensionisticiTrattenuti, 10));
                                    nuovapagina.AggiuntiTesto(50, 17, formattavalore(dettaglio.INPDAPImponibiliiTFS, 10));
                                    nuovapagina.AggiuntiTesto(60, 17, formattavalore(dettaglio.INPDAPContributiTFS, 10));
                                    nuovapagina.AggiuntiTesto(16, 20, formattavalore(dettaglio.INPDAPContributiTFSTrattenuti, 10));
                                    nuovapagina.AggiuntiTesto(27, 20, formattavalore(dettaglio.INPDAPImponibileTFR, 10));
                                    nuovapagina.AggiuntiTesto(38, 20, formattavalore(dettaglio.INPDAPContributiTFR, 10));
                                    nuovapagina.AggiuntiTesto(50, 20, formattavalore(dettaglio.INPDAPImponibileTFRUltElem, 10));
                                    nuovapagina.AggiuntiTesto(60, 20, formattavalore(dettaglio.INPDAPContributiTFRUltElem, 10));
                                    nuovapagina.AggiuntiTesto(16, 23, formattavalore(dettaglio.INPDAPImponibileCassaCredito, 10));
                                    nuovapagina.AggiuntiTesto(27, 23, formattavalore(dettaglio.INPDAPContributiCassaCredito, 10));
                                    nuovapagina.AggiuntiTesto(38, 23, formattavalore(dettaglio.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    nuovapagina.AggiuntiTesto(50, 23, formattavalore(dettaglio.INPDAPImponibileENPDEP, 10));
                                    nuovapagina.AggiuntiTesto(60, 23, formattavalore(dettaglio.INPDAPContributiENPDEP, 10));
                                    nuovapagina.AggiuntiTesto(16, 26, formattavalore(dettaglio.INPDAPContributiENPDEPTrattenuti, 10));
                                    nuovapagina.AggiuntiTesto(27, 26, formattavalore(dettaglio.INPDAPImponibileENAM, 10));
                                    nuovapagina.AggiuntiTesto(38, 26, formattavalore(dettaglio.INPDAPContributiENAM, 10));
                                    nuovapagina.AggiuntiTesto(50, 26, formattavalore(dettaglio.INPDAPContributiENAMTrattenuti, 10));
                                    // Rows 29, 32 and 35 each hold twelve monthly flags. Row 29
                                    // adds an all-months flag at 16, and each row carries a tax
                                    // code as raw text (at 44 on rows 29 and 32, at 27 on row 35).
                                    nuovapagina.AggiuntiTesto(16, 29, formattavalore(dettaglio.INPDAPUniemensTutti), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(18, 29, formattavalore(dettaglio.INPDAPUniemens01), 1, 0, false);
                                    nuovapagina.AggiuntiTesto(20, 29, formattavalore(dettaglio.INPDAPUniemens02));
                                    nuovapagina.AggiuntiTesto(21, 29, formattavalore(dettaglio.INPDAPUniemens03), -1, 0, false);
                                    nuovapagina.AggiuntiTesto(24, 29, formattavalore(dettaglio.INPDAPUniemens04), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(26, 29, formattavalore(dettaglio.INPDAPUniemens05), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(28, 29, formattavalore(dettaglio.INPDAPUniemens06));
                                    nuovapagina.AggiuntiTesto(30, 29, formattavalore(dettaglio.INPDAPUniemens07));
                                    nuovapagina.AggiuntiTesto(31, 29, formattavalore(dettaglio.INPDAPUniemens08));
                                    nuovapagina.AggiuntiTesto(33, 29, formattavalore(dettaglio.INPDAPUniemens09), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(35, 29, formattavalore(dettaglio.INPDAPUniemens10), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(37, 29, formattavalore(dettaglio.INPDAPUniemens11));
                                    nuovapagina.AggiuntiTesto(39, 29, formattavalore(dettaglio.INPDAPUniemens12));
                                    nuovapagina.AggiuntiTesto(44, 29, dettaglio.INPDAPCodiceFiscaleSoggetto);
                                    nuovapagina.AggiuntiTesto(16, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    nuovapagina.AggiuntiTesto(18, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia02));
                                    nuovapagina.AggiuntiTesto(20, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    nuovapagina.AggiuntiTesto(22, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(23, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(25, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia06));
                                    nuovapagina.AggiuntiTesto(27, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia07));
                                    nuovapagina.AggiuntiTesto(29, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia08));
                                    nuovapagina.AggiuntiTesto(31, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(32, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(34, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia11));
                                    nuovapagina.AggiuntiTesto(36, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia12));
                                    nuovapagina.AggiuntiTesto(44, 32, dettaglio.INPDAPCodiceFiscaleConguaglio);
                                    nuovapagina.AggiuntiTesto(17, 35, formattavalore(dettaglio.INPDAPImponibileConguaglio, 8));
                                    nuovapagina.AggiuntiTesto(27, 35, dettaglio.CodiceFiscalePerDenuncia);
                                    nuovapagina.AggiuntiTesto(41, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    nuovapagina.AggiuntiTesto(43, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia02));
                                    nuovapagina.AggiuntiTesto(45, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia03), -1, 0, false);
                                    nuovapagina.AggiuntiTesto(46, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia04));
                                    nuovapagina.AggiuntiTesto(48, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia05), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(50, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia06));
                                    nuovapagina.AggiuntiTesto(52, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia07));
                                    nuovapagina.AggiuntiTesto(54, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia08));
                                    nuovapagina.AggiuntiTesto(56, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia09), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(57, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia10), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(59, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia11));
                                    nuovapagina.AggiuntiTesto(61, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia12));
                                    // Collaborators. Row 38 holds four amounts (10) at 16, 30, 45
                                    // and 57. Row 41 holds an all-months flag, twelve monthly
                                    // flags, a type and a public-administration tax code.
                                    nuovapagina.AggiuntiTesto(16, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriCompensi, 10));
                                    nuovapagina.AggiuntiTesto(30, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    nuovapagina.AggiuntiTesto(45, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiTratten, 10));
                                    nuovapagina.AggiuntiTesto(57, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiVersati, 10));
                                    nuovapagina.AggiuntiTesto(16, 41, formattavalore(dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(19, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                                    nuovapagina.AggiuntiTesto(21, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab02), -1, 0, false);
                                    nuovapagina.AggiuntiTesto(22, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab03));
                                    nuovapagina.AggiuntiTesto(24, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(26, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(28, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab06));
                                    nuovapagina.AggiuntiTesto(29, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab07), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(31, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab08));
                                    nuovapagina.AggiuntiTesto(33, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(35, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(37, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab11));
                                    nuovapagina.AggiuntiTesto(39, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab12));
                                    nuovapagina.AggiuntiTesto(42, 41, dettaglio.DatiPrevidenzialiTipoParasubordinato);
                                    nuovapagina.AggiuntiTesto(48, 41, dettaglio.DatiPrevidenzialiCodiceFiscalePPAA);
                                    // Sports workers. Row 45 holds five amounts (10). Row 48 holds
                                    // one amount, an all-months flag, monthly flags from 31 to 51,
                                    // and two type fields at 55 and 60.
                                    nuovapagina.AggiuntiTesto(16, 45, formattavalore(dettaglio.DatiPrevidSportiviCompensi, 10));
                                    nuovapagina.AggiuntiTesto(27, 45, formattavalore(dettaglio.DatiPrevidSportiviImponContr, 10));
                                    nuovapagina.AggiuntiTesto(38, 45, formattavalore(dettaglio.DatiPrevidSportiviImponIVS, 10));
                                    nuovapagina.AggiuntiTesto(50, 45, formattavalore(dettaglio.DatiPrevidSportiviContributiDovuti, 10));
                                    nuovapagina.AggiuntiTesto(60, 45, formattavalore(dettaglio.DatiPrevidSportiviContributiTratten, 10));
                                    nuovapagina.AggiuntiTesto(16, 48, formattavalore(dettaglio.DatiPrevidSportiviContributiVersati, 10));
                                    nuovapagina.AggiuntiTesto(29, 48, formattavalore(dettaglio.DatiPrevidSportiviswMesiTuttiEmens), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(31, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport01), 1, 0, false);
                                    nuovapagina.AggiuntiTesto(33, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport02), -1, 0, false);
                                    nuovapagina.AggiuntiTesto(35, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport03));
                                    nuovapagina.AggiuntiTesto(37, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport04), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(38, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport05), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(40, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport06));
                                    nuovapagina.AggiuntiTesto(42, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport07), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(43, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport08));
                                    nuovapagina.AggiuntiTesto(46, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport09), -2, 0, false);
                                    nuovapagina.AggiuntiTesto(48, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport10), 2, 0, false);
                                    nuovapagina.AggiuntiTesto(50, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport11));
                                    nuovapagina.AggiuntiTesto(51, 48, formattavalore(dettaglio.DatiPrevidenzialiswMesiSport12));
                                    nuovapagina.AggiuntiTesto(55, 48, dettaglio.DatiPrevidenzialiTipoSportivi);
                                    nuovapagina.AggiuntiTesto(60, 48, dettaglio.DatiPrevidenzialiAltroTipoSportivi);

                                    // Seventh section: other social security bodies and INAIL.
                                    nuovapagina.NuovaPagina();
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Rows 10 to 14 hold the other body's tax code, name, company
                                    // code and category as raw text, then contribution amounts
                                    // (8), a flag and an amount for other contributions.
                                    nuovapagina.AggiuntiTesto(16, 10, dettaglio.AltriEntiCodiceFiscale);
                                    nuovapagina.AggiuntiTesto(31, 10, dettaglio.AltriEntiDenominazione);
                                    nuovapagina.AggiuntiTesto(17, 12, dettaglio.AltriEntiCodiceAzienda);
                                    nuovapagina.AggiuntiTesto(29, 12, dettaglio.AltriEntiCategoria);
                                    nuovapagina.AggiuntiTesto(37, 12, formattavalore(dettaglio.AltriEntiImponibile, 8));
                                    nuovapagina.AggiuntiTesto(49, 12, formattavalore(dettaglio.AltriEntiContributiDovuti, 8));
                                    nuovapagina.AggiuntiTesto(17, 14, formattavalore(dettaglio.AltriEntiContributiTrattenuti, 8));
                                    nuovapagina.AggiuntiTesto(29, 14, formattavalore(dettaglio.AltriEntiContributiVersati, 8));
                                    nuovapagina.AggiuntiTesto(43, 14, formattavalore(dettaglio.AltriEntiswAltriContributi));
                                    nuovapagina.AggiuntiTesto(48, 14, formattavalore(dettaglio.AltriEntiImportoAltriContributi, 8));
                                    // INAIL row 18. The PAT value goes through scrivalternato with
                                    // 11 instead of formattavalore.
                                    nuovapagina.AggiuntiTesto(17, 18, dettaglio.INAILQualifica);
                                    nuovapagina.AggiuntiTesto(18, 18, scrivalternato(dettaglio.INAILPAT, 11));
                                    // Only day and month are printed, two digits each through
                                    // "00". For 5 March, "05" goes at x 42 and "03" at x 45. A
                                    // null date leaves both boxes empty and avoids casting a null
                                    // value.
                                    if (dettaglio.INAILDataInizio != null)
                                    {
                                        nuovapagina.AggiuntiTesto(42, 18, ((DateTime)dettaglio.INAILDataInizio).Day.ToString("00"));
                                        nuovapagina.AggiuntiTesto(45, 18, ((DateTime)dettaglio.INAILDataInizio).Month.ToString("00"));
                                    }
                                    // End date, same layout at x 51 and 54.
                                    if (dettaglio.INAILDataIFine != null)
                                    {
                                        nuovapagina.AggiuntiTesto(51, 18, ((DateTime)dettaglio.INAILDataIFine).Day.ToString("00"));
                                        nuovapagina.AggiuntiTesto(54, 18, ((DateTime)dettaglio.INAILDataIFine).Month.ToString("00"));
                                    }
                                    // The municipality code is raw text. The flag at 69 uses the
                                    // one-argument formattavalore.
                                    nuovapagina.AggiuntiTesto(61, 18, dettaglio.INAILCodiceComune);
                                    nuovapagina.AggiuntiTesto(69, 18, formattavalore(dettaglio.INAILPersonaleViaggiante));

                                    // Eighth section: severance pay (TFR) and equivalent
                                    // indemnities.
                                    nuovapagina.NuovaPagina();
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Rows 9 to 13 hold TFR amounts on a five-column grid at x 15,
                                    // 26, 37, 48 and 59, all with argument 10; row 13 has three.
                                    nuovapagina.AggiuntiTesto(15, 9, formattavalore(dettaglio.TFRSommeAnno, 10));
                                    nuovapagina.AggiuntiTesto(26, 9, formattavalore(dettaglio.TFRAccontiAnno, 10));
                                    nuovapagina.AggiuntiTesto(37, 9, formattavalore(dettaglio.TFRDetrazioniAnno, 10));
                                    nuovapagina.AggiuntiTesto(48, 9, formattavalore(dettaglio.TFRRitenuteAnno, 10));
                                    nuovapagina.AggiuntiTesto(59, 9, formattavalore(dettaglio.TFRRitenuteSospeseAnno, 10));
                                    nuovapagina.AggiuntiTesto(15, 11, formattavalore(dettaglio.TFRRitenuteAnniPrecedenti, 10));
                                    nuovapagina.AggiuntiTesto(26, 11, formattavalore(dettaglio.TFRRitenuteAnniPrecedentiSospese, 10));
                                    nuovapagina.AggiuntiTesto(37, 11, formattavalore(dettaglio.TFRQuoteSpettanti2122, 10));
                                    nuovapagina.AggiuntiTesto(48, 11, formattavalore(dettaglio.TFRAccantonamentoAl2000, 10));
                                    nuovapagina.AggiuntiTesto(59, 11, formattavalore(dettaglio.TFRAccantonamentoDal2001, 10));
                                    nuovapagina.AggiuntiTesto(15, 13, formattavalore(dettaglio.TFRVersatoAlFondoAl2000, 10));
                                    nuovapagina.AggiuntiTesto(26, 13, formattavalore(dettaglio.TFRVersatoAlFondoDal2001, 10));
                                    nuovapagina.AggiuntiTesto(37, 13, formattavalore(dettaglio.TFRVersatoAlFondoDal2007, 10));
                                    // Row 17 holds two dates through the one-argument
                                    // formattavalore, the excess share, suspension days (3), a
                                    // flag with the extra arguments 4, 0, false, and a tax code as
                                    // raw text.
                                    nuovapagina.AggiuntiTesto(17, 17, formattavalore(dettaglio.TFRDataInizioRapportoLavoro));
                                    nuovapagina.AggiuntiTesto(27, 17, formattavalore(dettaglio.TFRDataCessazioneRapportoLavoro));
                                    nuovapagina.AggiuntiTesto(37, 17, formattavalore(dettaglio.TFRQuotaEccedente, 10));
                                    nuovapagina.AggiuntiTesto(50, 17, formattavalore(dettaglio.TFRGiorniSospensione, 3));
                                    nuovapagina.AggiuntiTesto(54, 17, formattavalore(dettaglio.TFRswTempoDeterminato), 4, 0, false);
                                    nuovapagina.AggiuntiTesto(58, 17, dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);
                                    // Row 21 holds year and month pairs for three periods, then
                                    // percentages and indemnity amounts. The first two month
                                    // fields and the instalment type get the extra 4, 0, false;
                                    // the part-time months do not.
                                    nuovapagina.AggiuntiTesto(16, 21, formattavalore(dettaglio.TFRAnniCommisurazione, 2));
                                    nuovapagina.AggiuntiTesto(19, 21, formattavalore(dettaglio.TFRMesiCommisurazione, 2), 4, 0, false);
                                    nuovapagina.AggiuntiTesto(23, 21, formattavalore(dettaglio.TFRAnnoConvenzionale, 2));
                                    nuovapagina.AggiuntiTesto(25, 21, formattavalore(dettaglio.TFRMesiConvenzionale, 2), 4, 0, false);
                                    nuovapagina.AggiuntiTesto(29, 21, formattavalore(dettaglio.TFRAnniPartTime, 2));
                                    nuovapagina.AggiuntiTesto(32, 21, formattavalore(dettaglio.TFRMesiPartTime, 2));
                                    nuovapagina.AggiuntiTesto(34, 21, formattavalore(dettaglio.TFRPercentualePartTime, 6));
                                    nuovapagina.AggiuntiTesto(40, 21, formattavalore(dettaglio.TFRIndennitaEquipollenteErogata, 10));
                                    nuovapagina.AggiuntiTesto(52, 21, dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                                    nuovapagina.AggiuntiTesto(55, 21, formattavalore(dettaglio.TFRIndennitaEquipollenteRata, 2));
                                    nuovapagina.AggiuntiTesto(57, 21, formattavalore(dettaglio.TFRIndennitaEquipollenteTipoRata, 2), 4, 0, false);
                                    nuovapagina.AggiuntiTesto(60, 21, formattavalore(dettaglio.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                                    // Row 25 closes the equivalent-indemnity block and lists other
                                    // indemnities, with their title written as raw text at 33.
                                    nuovapagina.AggiuntiTesto(17, 25, formattavalore(dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                                    nuovapagina.AggiuntiTesto(21, 25, formattavalore(dettaglio.TFRAltreIndennitaErogate, 10));
                                    nuovapagina.AggiuntiTesto(33, 25, dettaglio.TFRAltreIndennitaErogateTitolo);
                                    nuovapagina.AggiuntiTesto(37, 25, formattavalore(dettaglio.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                                    nuovapagina.AggiuntiTesto(43, 25, formattavalore(dettaglio.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                                    nuovapagina.AggiuntiTesto(54, 25, formattavalore(dettaglio.TFRAltreIndennitaCodFiscaleSostituto, 2));
                                    // Rows 30 to 37 hold the earlier-period block: the year and
                                    // month pairs of row 21 again, then amounts paid, the amount
                                    // sent to a fund, reductions and other indemnities.
                                    nuovapagina.AggiuntiTesto(16, 30, formattavalore(dettaglio.TFR2000IndEquipAnniCommisurazione, 2));
                                    nuovapagina.AggiuntiTesto(19, 30, formattavalore(dettaglio.TFR2000IndEquipMesiCommisurazione, 2), 4, 0, false);
                                    nuovapagina.AggiuntiTesto(23, 30, formattavalore(dettaglio.TFR2000IndEquipAnniConvenzionali, 2));
                                    nuovapagina.AggiuntiTesto(26, 30, formattavalore(dettaglio.TFR2000IndEquipMesiConvenzionali, 2), 4, 0, false);
                                    nuovapagina.AggiuntiTesto(30, 30, formattavalore(dettaglio.TFR2000IndEquipAnniPartTime, 2));
                                    nuovapagina.AggiuntiTesto(32, 30, formattavalore(dettaglio.TFR2000IndEquipMesiiPartTime, 2));
                                    nuovapagina.AggiuntiTesto(35, 30, formattavalore(dettaglio.TFR2000IndEquipPercentualePartTime, 6));
                                    nuovapagina.AggiuntiTesto(41, 30, formattavalore(dettaglio.TFR2000IndEquipAmmontareMaturato, 10));
                                    nuovapagina.AggiuntiTesto(52, 30, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogato, 10));
                                    nuovapagina.AggiuntiTesto(63, 30, dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                                    nuovapagina.AggiuntiTesto(65, 30, formattavalore(dettaglio.TFR2000IndEquipRata, 2));
                                    nuovapagina.AggiuntiTesto(67, 30, formattavalore(dettaglio.TFR2000IndEquipTipoRata, 2));
                                    nuovapagina.AggiuntiTesto(17, 33, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                                    nuovapagina.AggiuntiTesto(30, 33, formattavalore(dettaglio.TFR2000IndEquipAnnoUltimaErogazione, 4));
                                    nuovapagina.AggiuntiTesto(37, 33, formattavalore(dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                                    nuovapagina.AggiuntiTesto(42, 33, formattavalore(dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                                    nuovapagina.AggiuntiTesto(53, 33, formattavalore(dettaglio.TFR2000IndEquipRiduzioniFondo, 10));
                                    nuovapagina.AggiuntiTesto(16, 37, formattavalore(dettaglio.TFR2000AltreIndenAmmontareErogato, 10));
                                    nuovapagina.AggiuntiTesto(28, 37, dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                                    nuovapagina.AggiuntiTesto(30, 37, formattavalore(dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                                    nuovapagina.AggiuntiTesto(42, 37, formattavalore(dettaglio.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                                    nuovapagina.AggiuntiTesto(49, 37, formattavalore(dettaglio.TFR2000AltreIndenCodFiscSostituto, 10));
                                    // Row 42 holds two destination flags and the employer's tax
                                    // code.
                                    nuovapagina.AggiuntiTesto(17, 42, formattavalore(dettaglio.TFR2001DatoreLavoro));
                                    nuovapagina.AggiuntiTesto(23, 42, formattavalore(dettaglio.TFR2001FondoTesoreria));
                                    // PadLeft(16) adds spaces on the left up to 16 characters. An
                                    // 11-character code gets five leading spaces, and a
                                    // 16-character code is unchanged. A null value skips the
                                    // field, since calling PadLeft on null would throw.
                                    if (dettaglio.TFR2001CFDatoreLavoro != null) nuovapagina.AggiuntiTesto(32, 42, dettaglio.TFR2001CFDatoreLavoro.PadLeft(16));
                                    // Rows 45 to 52 hold the later-period block: year and month
                                    // pairs at 17/19, 26/29 and 36/39, a percentage (5), and
                                    // amounts with argument 8.
                                    nuovapagina.AggiuntiTesto(17, 45, formattavalore(dettaglio.TFR2001IndEquipAnniCommisurazione, 2));
                                    nuovapagina.AggiuntiTesto(19, 45, formattavalore(dettaglio.TFR2001IndEquipMesiCommisurazione, 2));
                                    nuovapagina.AggiuntiTesto(26, 45, formattavalore(dettaglio.TFR2001IndEquipAnniConvenzionali, 2));
                                    nuovapagina.AggiuntiTesto(29, 45, formattavalore(dettaglio.TFR2001IndEquipMesiiConvenzionali, 2));
                                    nuovapagina.AggiuntiTesto(36, 45, formattavalore(dettaglio.TFR2001IndEquipAnniPartTime, 2));
                                    nuovapagina.AggiuntiTesto(39, 45, formattavalore(dettaglio.TFR2001IndEquipMesiPartTime, 2));
                                    nuovapagina.AggiuntiTesto(42, 45, formattavalore(dettaglio.TFR2001IndEquipPercentualePartTime, 5));
                                    nuovapagina.AggiuntiTesto(52, 45, formattavalore(dettaglio.TFR2001IndEquipImportoMaturato, 8));
                                    nuovapagina.AggiuntiTesto(62, 45, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogato, 8));
                                    nuovapagina.AggiuntiTesto(17, 48, dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                                    nuovapagina.AggiuntiTesto(20, 48, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogRata, 1));
                                    nuovapagina.AggiuntiTesto(22, 48, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogTipoRata, 1));
                                    nuovapagina.AggiuntiTesto(29, 48, formattavalore(dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                                    nuovapagina.AggiuntiTesto(52, 48, formattavalore(dettaglio.TFR2001IndEquipAnnoUltimaErogazione, 4));
                                    nuovapagina.AggiuntiTesto(62, 48, formattavalore(dettaglio.TFR2001IndEquipAmmontareDestinatoFondo, 8));
                                    nuovapagina.AggiuntiTesto(17, 52, formattavalore(dettaglio.TFR2001AltreIndenAmmontareErogato, 8));
                                    nuovapagina.AggiuntiTesto(28, 52, dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                                    nuovapagina.AggiuntiTesto(32, 52, formattavalore(dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                                    nuovapagina.AggiuntiTesto(42, 52, formattavalore(dettaglio.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                                    nuovapagina.AggiuntiTesto(53, 52, dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);

                                    // Ninth section: lump-sum benefits, summary TFR data and data
                                    // for a deceased employee.
                                    nuovapagina.NuovaPagina();
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Rows 8 and 10 hold the first lump-sum block. The title is
                                    // raw text at 52, the last year uses argument 4, and the
                                    // substitute's tax code is raw text at 26.
                                    nuovapagina.AggiuntiTesto(17, 8, formattavalore(dettaglio.FormaCapitaleNaturaIscritto, 1));
                                    nuovapagina.AggiuntiTesto(25, 8, formattavalore(dettaglio.FormaCapitaleAnniContribuzione, 1));
                                    nuovapagina.AggiuntiTesto(27, 8, formattavalore(dettaglio.FormaCapitaleMesiContribuzione, 1));
                                    nuovapagina.AggiuntiTesto(39, 8, formattavalore(dettaglio.FormaCapitaleAmmontareErogato, 8));
                                    nuovapagina.AggiuntiTesto(52, 8, dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                                    nuovapagina.AggiuntiTesto(62, 8, formattavalore(dettaglio.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                                    nuovapagina.AggiuntiTesto(16, 10, formattavalore(dettaglio.FormaCapitaleAnnoUltimaErogazione, 4));
                                    nuovapagina.AggiuntiTesto(26, 10, dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                                    nuovapagina.AggiuntiTesto(52, 10, formattavalore(dettaglio.FormaCapitaleCasella478, 1));
                                    nuovapagina.AggiuntiTesto(62, 10, formattavalore(dettaglio.FormaCapitaleTFRDestinatoFondo, 8));
                                    // Row 15 holds the second lump-sum block, ending with a
                                    // one-argument flag at 68.
                                    nuovapagina.AggiuntiTesto(16, 15, formattavalore(dettaglio.FormaCapitale2001AnniContribuzione, 2));
                                    nuovapagina.AggiuntiTesto(19, 15, formattavalore(dettaglio.FormaCapitale2001MesiContribuzione, 2));
                                    nuovapagina.AggiuntiTesto(26, 15, formattavalore(dettaglio.FormaCapitale2001AmmontareErogato, 8));
                                    nuovapagina.AggiuntiTesto(36, 15, dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                                    nuovapagina.AggiuntiTesto(41, 15, formattavalore(dettaglio.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                                    nuovapagina.AggiuntiTesto(51, 15, formattavalore(dettaglio.FormaCapitale2001AnnoUltimaErogazione, 4));
                                    nuovapagina.AggiuntiTesto(58, 15, formattavalore(dettaglio.FormaCapitale2001RedditiGiaAssoggettati, 8));
                                    nuovapagina.AggiuntiTesto(68, 15, formattavalore(dettaglio.FormaCapitale2001VecchiIscritti));
                                    // Row 19 holds the two-year salary and the rate (5), then the
                                    // amounts for ended relationships at 50 and 61.
                                    nuovapagina.AggiuntiTesto(18, 19, formattavalore(dettaglio.FormaCapitaleRetribuzioneBiennio, 8));
                                    nuovapagina.AggiuntiTesto(28, 19, formattavalore(dettaglio.FormaCapitaleAliquota, 5));
                                    nuovapagina.AggiuntiTesto(50, 19, formattavalore(dettaglio.TFRRapportiCessatiErogazione, 8));
                                    nuovapagina.AggiuntiTesto(61, 19, formattavalore(dettaglio.TFRRapportiCessatiTotaleImponibile, 8));
                                    // Rows 23 to 32 hold the summary TFR data. The two clauses at
                                    // 43 and 51 are raw text placed between rates formatted with
                                    // 5.
                                    nuovapagina.AggiuntiTesto(18, 23, formattavalore(dettaglio.TFRDatiRiepilogativiRedditoRiferimento, 8));
                                    nuovapagina.AggiuntiTesto(35, 23, formattavalore(dettaglio.TFRDatiRiepilogativiVedereIstruzioni));
                                    nuovapagina.AggiuntiTesto(37, 23, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota1, 5));
                                    nuovapagina.AggiuntiTesto(43, 23, dettaglio.TFRDatiRiepilogativiClausola1);
                                    nuovapagina.AggiuntiTesto(45, 23, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota2, 5));
                                    nuovapagina.AggiuntiTesto(51, 23, dettaglio.TFRDatiRiepilogativiClausola2);
                                    nuovapagina.AggiuntiTesto(60, 23, formattavalore(dettaglio.TFRDatiRiepilogativiRiduzioni, 8));
                                    nuovapagina.AggiuntiTesto(18, 26, formattavalore(dettaglio.TFRDatiRiepilogativiTotaleImponibile, 8));
                                    nuovapagina.AggiuntiTesto(28, 26, formattavalore(dettaglio.TFRDatiRiepilogativiImpostaComplessiva, 8));
                                    nuovapagina.AggiuntiTesto(39, 26, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioniImposta, 8));
                                    nuovapagina.AggiuntiTesto(50, 26, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioni200308, 8));
                                    nuovapagina.AggiuntiTesto(61, 26, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                                    nuovapagina.AggiuntiTesto(18, 29, formattavalore(dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                                    nuovapagina.AggiuntiTesto(28, 29, formattavalore(dettaglio.TFRDatiRiepilogativiRitenute, 8));
                                    nuovapagina.AggiuntiTesto(39, 29, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteSospese, 8));
                                    nuovapagina.AggiuntiTesto(50, 29, formattavalore(dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                                    nuovapagina.AggiuntiTesto(61, 29, formattavalore(dettaglio.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                                    nuovapagina.AggiuntiTesto(18, 32, formattavalore(dettaglio.TFRDatiRiepilogativiCompensaz332003, 8));
                                    nuovapagina.AggiuntiTesto(28, 32, formattavalore(dettaglio.TFRDatiRiepilogativiCompensazPost2007, 8));
                                    nuovapagina.AggiuntiTesto(39, 32, formattavalore(dettaglio.TFRDatiRiepilogativiRivalAssoggettate, 8));
                                    // Row 32 ends with a code (1) at 49 and two amounts at 50 and
                                    // 61.
                                    nuovapagina.AggiuntiTesto(49, 32, formattavalore(dettaglio.DetassazioneTFSCodDetr, 1));
                                    nuovapagina.AggiuntiTesto(50, 32, formattavalore(dettaglio.DetassazioneTFSAnno, 8));
                                    nuovapagina.AggiuntiTesto(61, 32, formattavalore(dettaglio.DetassazioneTFSTotale, 8));
                                    // Row 36 holds the deceased's and the heir's tax codes, then
                                    // the share of indemnities. Row 39 holds the substitute tax
                                    // balance.
                                    nuovapagina.AggiuntiTesto(17, 36, dettaglio.CodiceFiscaleDipendenteDeceduto);
                                    nuovapagina.AggiuntiTesto(38, 36, dettaglio.CodiceFiscaleAventeDiritto);
                                    nuovapagina.AggiuntiTesto(61, 36, formattavalore(dettaglio.QuotaSpettanteIndennitaErogate, 8));
                                    nuovapagina.AggiuntiTesto(17, 39, formattavalore(dettaglio.ImpostaSostitutivaSaldo, 8));

                                    // Tenth section. Every row writes its header here, but only
                                    // row 1 adds annotation codes.
                                    nuovapagina.NuovaPagina();
                                    nuovapagina.AggiuntiTesto(16, 3, dippercipiente.CodiceFiscale);
                                    nuovapagina.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    if (dettaglio.Rigo == 1)
                                    {
                                        // Annotations are read from provider per header, so the
                                        // call repeats for each enabled copy of row 1.
                                        ObservableCollection<Annotazioni770> temp = provider.GetAnnotazioni(progressivo.Id);
                                        // The counter starts at 1, so the first code gets x = 19
                                        // (1 % 20 = 1) on y = 6.
                                        int contaannotazioni = 1;
                                        int x = 0;
                                        foreach (Annotazioni770 item in temp)
                                        {
                                            // x comes from the count modulo 20. Counts 1 to 19
                                            // fill row 6 from x 19 to 68. Count 20 restarts at x
                                            // 17 on row 8, which takes counts 20 to 39. Row 10
                                            // takes counts 40 and up, and from count 60 the x
                                            // values cycle again while y stays 10. For example,
                                            // count 21 gives 21 % 20 = 1, so x = 19 and y = 8.
                                            switch (contaannotazioni % 20)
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
                                            // The three tests cover every count from 1 up: under
                                            // 20 gives 6, 20 to 39 gives 8, 40 and above gives 10.
                                            // So y never stays at 0.
                                            int y = 0;
                                            if (contaannotazioni < 20) y = 6;
                                            if (contaannotazioni > 19 && contaannotazioni < 40) y = 8;
                                            if (contaannotazioni > 39) y = 10;
                                            // Each annotation's Codice is written as raw text at
                                            // the computed position.
                                            nuovapagina.AggiuntiTesto(x, y, item.Codice);
                                            // Advanced after each code, so positions follow the
                                            // order in which GetAnnotazioni returns the items.
                                            contaannotazioni++;
                                        }

                                    }

                                    // The template with all ten sections goes in as one stream,
                                    // after this row's anagrafica page if there is one.
                                    output.AggiungiPdf(nuovapagina.StreamPdf());
                                    // With fronte-retro on, one blank page follows every row and
                                    // copy. Two rows with three copies add six blank pages.
                                    if (swFronteRetroCUD) output.AggiungiPdf(csVuota.StreamPdf());
                                    #endregion
                                }
                                #endregion
                            }
                        }
                    }
                }

                // Self-employed part, run for each company after its employee part and independent
                // of the three copy options.
                if (swCULA)
                {
                    //                            leggi testata
                    ObservableCollection<Latestata770> lstlatestata770 = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> lstladettaglio770 = new ObservableCollection<Ladettaglio770>();
                    // Progress text naming the company while its self-employed data loads.
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // Runs inside the company loop and takes AziendaStampa, which may be null when
                    // no company is selected. The returned headers are then narrowed to the
                    // current company by IdAzienda.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out lstlatestata770, out lstladettaglio770);

                    // presa dati collaboratore
                    if (lstlatestata770 != null && lstlatestata770.Count > 0)
                    {

                        // This company's headers sorted by Rigo. Unlike the employee part, the
                        // percipient is fetched again for every header, with no reuse between
                        // consecutive ones.
                        foreach (Latestata770 progressivola in lstlatestata770.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.Rigo))
                        {
                            // Replaces whatever percipient the employee part left in
                            // dippercipiente, reading it with AnnoRedditi.
                            dippercipiente = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            // Detail rows of this header in ascending Rigo, so row 1 and its
                            // anagrafica page come first.
                            foreach (Ladettaglio770 dettaglio in lstladettaglio770.Where(x => x.IdProgressivo == progressivola.Id).OrderBy(x => x.Rigo))
                            {
                                // For row 1, the special categories of the header are read and
                                // stored on the percipient before the anagrafica page is built.
                                // That page gets an empty label and null in place of an employee
                                // header.
                                if (dettaglio.Rigo == 1)
                                {
                                    dippercipiente.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    output.AggiungiPdf(AnagraficaCU2024(string.Empty, annoRedditi, datiazienda, null, dippercipiente));

                                }
                                // Every self-employed detail row adds bridator own pages. No blank
                                // padding is inserted here.
                                output.AggiungiPdf(StampaCULA2024(dippercipiente, dettaglio, false).StreamPdf());
                            }
                        }
                    }
                }

            }
            // Returns the accumulated pages. Per company they run: frontispiece, CT and any
            // padding page, then employee pages by header, row and copy, then self-employed pages.
            return output;
        }

    }
}
