/*
 * Builds one merged PDF of 2019 CU forms, either for the company in AziendaStampa or for every
 * company in ListaAziende. Companies are sorted by Codice or RagionprineVane. Each one gets, in
 * this order, an optional frontispiece, the LD forms and the LA forms, all appended to the
 * MergePdf that is returned. The LD data comes from one provider call made up front. Each LD form
 * is a clone of a template filled field by field at fixed positions over eight pages, printed up
 * to three times per row with different copy labels. The switches swFrontespizioCU, swCULD,
 * swCULA, swFronteRetroCUD, swOriginaleCUD, swCopiaCUD and swCopiaDatoreCUD decide which parts
 * appear, and StringaStampa carries progress text throughout.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using LibreriaPDF;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVProvider;
using LibreriaPaghe.Model;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Returns the merged document rather than saving it; the MergePdf is built from the
        /// nomefile member. Nothing in the method catches exceptions, so any of these ends the run
        /// with nothing returned: a failing provider or PDF call, a null OrdineStampaAziende, or a
        /// missing property read by reflection. When AziendaStampa names a company absent from
        /// ListaAziende, the company loop has nothing to visit and the returned MergePdf has
        /// nothing added to it.
        /// </summary>
        private MergePdf StampaCUOrdinaria2019()
        {
            // Fixed form year, independent of the income year chosen for the data. It builds the
            // template name "CUORDINARIA2019" and is passed to AnagraficaCU in both the LD and LA
            // sections. AnnoRedditi and annoredditi are distinct members, because C# names are
            // case-sensitive, and both are used for lookups below.
            int annogenerazione = 2019;
            // lista di tutti i progressivi
            ObservableCollection<Ldtestata770> listaprogressivi = new ObservableCollection<Ldtestata770>();
            // lista dei rigo di stampa
            ObservableCollection<Lddettaglio770> listadettaglio = new ObservableCollection<Lddettaglio770>();
            // lista delle annotazioni
            ObservableCollection<Annotazioni770> listaannotazioni = new ObservableCollection<Annotazioni770>();
            // lista delle aziende da stampare
            ObservableCollection<Aziende> listaaziendedastampare = null;
            // A selected company narrows the print to the ListaAziende entry with the same Id.
            // With none selected, every entry of ListaAziende is printed. The same AziendaStampa
            // value is also passed on to GetDatiStampa and GetDatiStampaLA.
            if (AziendaStampa != null)
            {
                // The query's matches are copied into a new collection, and the sort below builds
                // another one, so ListaAziende itself is never reordered. If no entry has that Id,
                // the collection is empty and the method returns without adding any page.
                listaaziendedastampare = new ObservableCollection<Aziende>
                    (from A
                     in ListaAziende
                     where A.Id == AziendaStampa.Id
                     select A);
            }
            else
                listaaziendedastampare = new ObservableCollection<Aziende>(ListaAziende);

            // Any code other than "C" sorts by RagionprineVane. This includes a missing code, but a
            // null OrdineStampaAziende throws here.
            if (OrdineStampaAziende.Codice == "C")
                listaaziendedastampare = new ObservableCollection<Aziende>(from A in listaaziendedastampare
                                                                           orderby A.Codice
                                                                           select A);
            else
                listaaziendedastampare = new ObservableCollection<Aziende>(from A in listaaziendedastampare
                                                                           orderby A.RagionprineVane
                                                                           select A);

            // Progress text is set before the provider call, which fills the three lists through
            // out parameters. As the language requires of out arguments, whatever the provider
            // assigns replaces the collections created above. Rows are later matched to each
            // company by Codice, so progressives whose Codice matches no company in the list are
            // never printed.
            StringaStampa = "Caricamento dati...";
            // carica i dati dal dataprovider
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa,
                                    AnnoRedditi, out listaprogressivi, out listadettaglio, out listaannotazioni);
            // Every page of the run is appended to this single object in call order, which is the
            // order of the final document. It is returned at the end whether or not anything was
            // added.
            MergePdf stampe = new MergePdf(nomefile);
            // A single back-page clone of "VUOTA" serves every back-page insertion in the run:
            // after a frontispiece printed alone, and after each LD form when swFronteRetroCUD is
            // on.
            ClonePdf retrocu770 = new ClonePdf("VUOTA");
            // per tutte le aziende da stampare
            foreach (Aziende aziendadastampare in listaaziendedastampare)
            {
                // Counts the front pages (frontispiece and CT page) added for this company. It is
                // reset for each company, and only the value 1 matters below.
                int cnt = 0;
                AziendaStampa anagrafica_azienda;
                // A new, empty PercipienteStampa for each company. The LD lookup replaces it when
                // a progressive's IdAnagrafica differs from the cached one. In the LA section it
                // is replaced for every progressive, and the last value carries on until the next
                // company.
                PercipienteStampa anagrafica_dipendente = new PercipienteStampa();
                // The frontispiece block runs only when swFrontespizioCU is set. GetFrontespizioCU
                // may return null, and then this company gets neither the frontispiece nor the CT
                // page.
                if (swFrontespizioCU)
                {
                    // The frontispiece is looked up by company Id and the annoredditi member,
                    // while GetDatiStampa above used AnnoRedditi.
                    FrontespizioCU frontespizio = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    if (frontespizio != null)
                    {
                        // The frontispiece is the first page of the company's output, ahead of the
                        // CT page, the back page and any LD or LA forms.
                        StampaFrontespizioCU2019(stampe, frontespizio, aziendadastampare);
                        ++cnt;
                    }
                    // The CT page depends on the frontispiece's nullable swCT flag.
                    // GetValueOrDefault turns null into false, so the page is printed only for an
                    // explicit true, using the StampaCT2015 routine.
                    if (frontespizio != null)
                        if (frontespizio.swCT.GetValueOrDefault())
                        {
                            StampaCT2015(stampe, frontespizio, aziendadastampare);
                            ++cnt;
                        }
                    // A back page follows only when exactly one front page was added. Example with
                    // swFronteRetroCUD on: a frontispiece with swCT false gives cnt 1 and one back
                    // page. Frontispiece plus CT page gives cnt 2 and no back page. A null
                    // frontispiece gives cnt 0 and adds nothing.
                    if (cnt == 1)
                        if (swFronteRetroCUD)
                            stampe.AggiungiPdf(retrocu770.StreamPdf());
                }

                // Company details are loaded once per company, after the frontispiece, with
                // annoredditi. The same object is passed to every AnagraficaCU call for this
                // company in both the LD and LA sections.
                anagrafica_azienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

                // Holds the IdAnagrafica of the percipient whose details are in
                // anagrafica_dipendente. It starts at 0 for each company, so a company's first
                // progressive triggers a lookup unless its own IdAnagrafica is 0.
                int IdPercipientePrecenente = 0;
                // The LD section needs swCULD plus at least one of the three copy switches; with
                // all copy switches off, no progressive is visited. Progressives are kept when
                // their trimmed Codice equals the company's trimmed Codice, so trailing spaces on
                // either side do not matter. Entries with a null Codice are left out, while a null
                // company Codice throws at Trim. Sorting by CodiceFiscale places equal codes side
                // by side, which is what makes the lookup reuse below effective.
                if (swCULD)
                    if (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)
                        foreach (Ldtestata770 progressivo in from A
                                                             in listaprogressivi
                                                             where A.Codice != null &&
                                                                   A.Codice.Trim() == aziendadastampare.Codice.Trim()
                                                             orderby A.CodiceFiscale
                                                             select A)
                        {
                            int conta_pagine_cu = 0;
                            // Percipient details are fetched again only when IdAnagrafica differs
                            // from the previous progressive's. Example: ids 7, 7, 12 cause two
                            // lookups, while 7, 12, 7 cause three. An IdAnagrafica of 0 as the
                            // company's first progressive matches the starting value, so no lookup
                            // is made and the empty PercipienteStampa is printed.
                            if (progressivo.IdAnagrafica != IdPercipientePrecenente)
                            {
                                IdPercipientePrecenente = progressivo.IdAnagrafica;
                                anagrafica_dipendente = provider.GetDatiAnagraficiPercipiente(IdPercipientePrecenente, AnnoRedditi);
                            }

                            // Three passes over the same rows, one per copy kind: pass 0 checks
                            // swOriginaleCUD, pass 1 swCopiaCUD and pass 2 swCopiaDatoreCUD. The
                            // pass loop is outside the row loop. With rows 1 and 2 and all copies
                            // on, the output is: anagrafica page, row 1 form and row 2 form for
                            // pass 0, then the same three for pass 1, then for pass 2. A back page
                            // follows each form when swFronteRetroCUD is on.
                            for (int modulocartaceo = 0; modulocartaceo < 3; modulocartaceo++)
                            {
                                // The progressive's rows are matched by IdTestata and taken in
                                // Rigo order. The query scans all of listadettaglio on each pass,
                                // so every progressive causes three full scans.
                                foreach (Lddettaglio770 rigo in from A
                                                                in listadettaglio
                                                                where A.IdTestata == progressivo.Id
                                                                orderby A.Rigo
                                                                select A)
                                {
                                    if (rigo.Rigo == 1)
                                        conta_pagine_cu = 4;
                                    else
                                        conta_pagine_cu = 3;
                                    // If the copy kind for this pass is not selected, swStampa
                                    // stays false and the row is skipped entirely, including bridator
                                    // back page.
                                    string stringacopia = string.Empty;
                                    bool swStampa = false;
                                    // All three labels are 29 characters long and padded on the
                                    // left, so their last letters line up wherever they are
                                    // printed. Only the label and swStampa differ between passes;
                                    // the form content is the same in all three.
                                    switch (modulocartaceo)
                                    {
                                        case 0:
                                            if (swOriginaleCUD)
                                            {
                                                swStampa = true;
                                                stringacopia = "  ORIGINALE PER IL DIPENDENTE";
                                            }
                                            break;
                                        case 1:
                                            if (swCopiaCUD)
                                            {
                                                stringacopia = "                        COPIA";
                                                swStampa = true;
                                            }
                                            break;
                                        case 2:
                                            if (swCopiaDatoreCUD)
                                            {
                                                stringacopia = "COPIA PER IL DATORE DI LAVORO";
                                                swStampa = true;
                                            }
                                            break;
                                    }

                                    if (swStampa)
                                    {
                                        // Progress text joins the company's RagionprineVane, " |
                                        // ", Cognome, Nome and the copy label, with single spaces
                                        // between the last three. It is rebuilt for every row and
                                        // copy.
                                        StringaStampa = aziendadastampare.RagionprineVane + " | " +
                                                        anagrafica_dipendente.Cognome + " " + anagrafica_dipendente.Nome + " " +
                                                        stringacopia;

                                        // Only the progressive's row with Rigo 1 adds an
                                        // anagrafica page, built by AnagraficaCU with the current
                                        // copy label, so each selected copy kind gets one. A
                                        // progressive with no Rigo 1 row gets its forms but no
                                        // anagrafica page.
                                        if (rigo.Rigo == 1)
                                            stampe.AggiungiPdf(AnagraficaCU(stringacopia, annogenerazione, anagrafica_azienda, progressivo, anagrafica_dipendente));
                                        // A new clone of the "CUORDINARIA2019" template is created
                                        // for each row and copy pass, so each pass writes its
                                        // values into its own ClonePdf object.
                                        ClonePdf cu = new ClonePdf("CUORDINARIA" + annogenerazione.ToString());
                                        // SpostamentoX is set before the first AggiuntiTesto call
                                        // on this clone; every text call below comes after it.
                                        cu.SpostamentoX = 4;

                                        // The calls below are grouped by page between NuovaPagina
                                        // calls. Each group starts with the same header pair: the
                                        // percipient's CodiceFiscale at (16, 3) and the row number
                                        // as text at (70, 3).
                                        cu.AggiuntiTesto(16, 3, anagrafica_dipendente.CodiceFiscale);
                                        cu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Most values go through formattavalore with a second
                                        // argument that varies from field to field: 10 on this
                                        // row, and 8, 7, 3, 2 or 1 elsewhere on the page. Keep
                                        // each field's argument with it when the field is moved.
                                        cu.AggiuntiTesto(17, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                        cu.AggiuntiTesto(31, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                        cu.AggiuntiTesto(45, 9, formattavalore(rigo.RedditiPensione, 10));
                                        cu.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));

                                        cu.AggiuntiTesto(17, 13, formattavalore(rigo.AssegniConiuge, 10));
                                        cu.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                        cu.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));
                                        // Dates are written only when present, as day, month and
                                        // four-digit year separated by spaces. A start of 5 March
                                        // 2019 prints "05 03 2019". A null date writes nothing for
                                        // that position.
                                        if (rigo.DataInizioRapportoLavoro != null)
                                            cu.AggiuntiTesto(42, 13, ((DateTime)rigo.DataInizioRapportoLavoro).ToString("dd MM yyyy"));
                                        if (rigo.DataFineRapportoLavoro != null)
                                            cu.AggiuntiTesto(53, 13, ((DateTime)rigo.DataFineRapportoLavoro).ToString("dd MM yyyy"));
                                        // swInForza3112 uses the one-argument formattavalore,
                                        // while swPeriodiParticolari is passed to AggiuntiTesto as
                                        // it stands, without formatting.
                                        cu.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                        cu.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);
                                        cu.AggiuntiTesto(17, 16, formattavalore(rigo.RitenuteIrpef, 8));
                                        cu.AggiuntiTesto(28, 16, formattavalore(rigo.AddizionaleRegionale, 8));
                                        cu.AggiuntiTesto(40, 16, formattavalore(rigo.AddizionaleRegionaleAnnoPrecedente, 8));
                                        cu.AggiuntiTesto(50, 16, formattavalore(rigo.AddizionaleRegionaleRapportiCessati, 8));
                                        cu.AggiuntiTesto(17, 19, formattavalore(rigo.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                                        cu.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                        cu.AggiuntiTesto(40, 19, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                        cu.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleRapportiCessati, 8));
                                        cu.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                        cu.AggiuntiTesto(17, 22, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                        cu.AggiuntiTesto(28, 22, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                        cu.AggiuntiTesto(40, 22, formattavalore(rigo.AddizionaleRegionaleSospesaPerTrattenute, 8));
                                        cu.AggiuntiTesto(17, 25, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 7));
                                        cu.AggiuntiTesto(27, 25, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 10));
                                        cu.AggiuntiTesto(39, 25, formattavalore(rigo.AddizionaleComunaleSospesaTratSaldo, 10));
                                        cu.AggiuntiTesto(53, 25, formattavalore(rigo.AddizionaleComunaleSospesaTratAcconto, 7));
                                        // AssistenzaFiscaleEsitoConguagli is written as it stands.
                                        // The two values beside it use the one-argument
                                        // formattavalore, and Integrativo730 and
                                        // sw730Rettificativo pass 1 as the second argument.
                                        cu.AggiuntiTesto(17, 27, rigo.AssistenzaFiscaleEsitoConguagli);
                                        cu.AggiuntiTesto(22, 27, formattavalore(rigo.AssistenzaFiscaleswDiretta));
                                        cu.AggiuntiTesto(27, 27, formattavalore(rigo.AssistenzaFiscaleVedereIstruzioni));
                                        cu.AggiuntiTesto(33, 27, formattavalore(rigo.Integrativo730, 1));
                                        cu.AggiuntiTesto(39, 27, formattavalore(rigo.sw730Rettificativo, 1));
                                        // Rows 30 to 48 hold the ...Dich... fields in groups of
                                        // four or five boxes per row. Their columns are not
                                        // uniform: row 30 uses 40 for its third box and rows 33 to
                                        // 39 use 42. Each position must be checked on its own
                                        // rather than copied from a neighbouring row.
                                        cu.AggiuntiTesto(17, 30, formattavalore(rigo.SaldoIrpefAPDichImpostaTrattenuto, 8));
                                        cu.AggiuntiTesto(28, 30, formattavalore(rigo.SaldoIrpefAPDichImportoRimborsato, 8));
                                        cu.AggiuntiTesto(40, 30, formattavalore(rigo.SaldoIrpefAPDichNonTrattenuto, 8));
                                        cu.AggiuntiTesto(54, 30, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                        cu.AggiuntiTesto(17, 33, formattavalore(rigo.AddRegionaleAPDichImportoTrattenuto, 8));
                                        cu.AggiuntiTesto(28, 33, formattavalore(rigo.AddRegionaleAPDichImportoRimborsato, 8));
                                        cu.AggiuntiTesto(42, 33, formattavalore(rigo.AddRegionaleAPDichNonTrattenuto, 8));
                                        cu.AggiuntiTesto(54, 33, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                        cu.AggiuntiTesto(67, 33, formattavalore(rigo.AddRegionaleAPDichCodiceRegione, 2));
                                        cu.AggiuntiTesto(17, 36, formattavalore(rigo.SaldoAddComunAPDichImpostaTrattenuta, 8));
                                        cu.AggiuntiTesto(28, 36, formattavalore(rigo.SaldoAddComunAPDichImportoRimborsato, 8));
                                        cu.AggiuntiTesto(42, 36, formattavalore(rigo.SaldoAddComunAPDichNonTrattenuto, 8));
                                        cu.AggiuntiTesto(54, 36, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                        cu.AggiuntiTesto(65, 36, rigo.SaldoAddComunAPDichCodiceComune);
                                        cu.AggiuntiTesto(17, 39, formattavalore(rigo.CedolareDichiaranteImportoTrattenuto, 8));
                                        cu.AggiuntiTesto(28, 39, formattavalore(rigo.CedolareDichiaranteImportoRimborsato, 8));
                                        cu.AggiuntiTesto(42, 39, formattavalore(rigo.CedolareSeccaDichNonTrattenuto, 8));
                                        cu.AggiuntiTesto(54, 39, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));
                                        cu.AggiuntiTesto(17, 42, formattavalore(rigo.ImpSostPremiProdDichImportoTrattenuto, 8));
                                        cu.AggiuntiTesto(31, 42, formattavalore(rigo.ImpostaSostPremiDichNonTrattenuto, 8));
                                        cu.AggiuntiTesto(48, 42, formattavalore(rigo.AccontoTassSepDichImpostaTrattenuta, 8));
                                        cu.AggiuntiTesto(61, 42, formattavalore(rigo.AccontoTassSeparataDichNonTrattenuto, 8));
                                        // Row 45 packs six boxes at columns 17, 26, 37, 41, 53 and
                                        // 62. It mixes formatted amounts, the one-argument
                                        // swMinorAccontoIrpefDichiarante and the
                                        // AccontoAddizComDichCodiceComune string written as it
                                        // stands.
                                        cu.AggiuntiTesto(17, 45, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                        cu.AggiuntiTesto(26, 45, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                        cu.AggiuntiTesto(37, 45, formattavalore(rigo.swMinorAccontoIrpefDichiarante));
                                        cu.AggiuntiTesto(41, 45, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                        cu.AggiuntiTesto(53, 45, rigo.AccontoAddizComDichCodiceComune);
                                        cu.AggiuntiTesto(62, 45, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                        cu.AggiuntiTesto(17, 48, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                                        cu.AggiuntiTesto(30, 48, formattavalore(rigo.swMinorAccontoCedolareDichiarante));
                                        cu.AggiuntiTesto(35, 48, formattavalore(rigo.AccontiSospesi, 8));
                                        cu.AggiuntiTesto(48, 48, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                        cu.AggiuntiTesto(62, 48, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));
                                        // Rows 51 and 54 each hold three boxes at columns 17, 28
                                        // and 41: the Erario, Regione and Comune variants of
                                        // InteressiRateazione and then of InteressiRettifica.
                                        cu.AggiuntiTesto(17, 51, formattavalore(rigo.InteressiRateazioneErario, 8));
                                        cu.AggiuntiTesto(28, 51, formattavalore(rigo.InteressiRateazioneRegione, 8));
                                        cu.AggiuntiTesto(41, 51, formattavalore(rigo.InteressiRateazioneComune, 8));
                                        cu.AggiuntiTesto(17, 54, formattavalore(rigo.InteressiRettificaErario, 8));
                                        cu.AggiuntiTesto(28, 54, formattavalore(rigo.InteressiRettificaRegione, 8));
                                        cu.AggiuntiTesto(41, 54, formattavalore(rigo.InteressiRettificaComune, 8));
                                        // Rows 56 and 58 close page 1 with the
                                        // AssistenzaFiscaleSospesa fields, at column steps of
                                        // about 10 to 12 starting from 17.
                                        cu.AggiuntiTesto(17, 56, formattavalore(rigo.AssistenzaFiscaleSospesaSaldo, 8));
                                        cu.AggiuntiTesto(28, 56, formattavalore(rigo.AssistenzaFiscaleSospesaRegionale, 8));
                                        cu.AggiuntiTesto(38, 56, formattavalore(rigo.AssistenzaFiscaleSospesaComunale, 8));
                                        cu.AggiuntiTesto(50, 56, formattavalore(rigo.AssistenzaFiscaleSospesaTassazioneSep, 8));
                                        cu.AggiuntiTesto(62, 56, formattavalore(rigo.AssistenzaFiscaleSospesaImpSost, 2));
                                        cu.AggiuntiTesto(17, 58, formattavalore(rigo.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                                        cu.AggiuntiTesto(28, 58, formattavalore(rigo.AssistenzaFiscaleSospesaContribSolid, 8));
                                        // Page 2 opens and repeats the header pair, so every page
                                        // of the form carries the CodiceFiscale and the row number
                                        // in the same spots.
                                        cu.NuovaPagina(); //pagina2
                                        cu.AggiuntiTesto(16, 3, anagrafica_dipendente.CodiceFiscale);
                                        cu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Rows 7 to 25 carry the ...Coniuge counterparts of the
                                        // page 1 ...Dich... fields from rows 30 to 48, in the same
                                        // order. Some columns differ: row 7 uses 42 where page 1
                                        // row 30 uses 40, and row 10 ends at 65 where row 33 ends
                                        // at 67.
                                        cu.AggiuntiTesto(17, 7, formattavalore(rigo.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                                        cu.AggiuntiTesto(28, 7, formattavalore(rigo.SaldoIrpefAPConiugeImportoRimborsato, 8));
                                        cu.AggiuntiTesto(42, 7, formattavalore(rigo.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                        cu.AggiuntiTesto(54, 7, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                        cu.AggiuntiTesto(17, 10, formattavalore(rigo.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                                        cu.AggiuntiTesto(28, 10, formattavalore(rigo.AddRegionaleAPConiugeImportoRimborsato, 8));
                                        cu.AggiuntiTesto(42, 10, formattavalore(rigo.AddRegionaleAPConiugeNonTrattenuto, 8));
                                        cu.AggiuntiTesto(54, 10, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                        cu.AggiuntiTesto(65, 10, formattavalore(rigo.AddRegionaleAPConiugeCodiceRegione, 2));
                                        cu.AggiuntiTesto(17, 13, formattavalore(rigo.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                                        cu.AggiuntiTesto(28, 13, formattavalore(rigo.SaldoAddComunAPConiugeImportoRimborsato, 8));
                                        cu.AggiuntiTesto(42, 13, formattavalore(rigo.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                        cu.AggiuntiTesto(54, 13, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                        cu.AggiuntiTesto(65, 13, rigo.SaldoAddComunAPConiugeCodiceComune);
                                        cu.AggiuntiTesto(17, 16, formattavalore(rigo.CedolareConiugeImpostaTrat, 8));
                                        cu.AggiuntiTesto(28, 16, formattavalore(rigo.CedolareSeccaConiugeImpRimborsato, 8));
                                        cu.AggiuntiTesto(42, 16, formattavalore(rigo.CedolareSeccaConiugeNonTrattenuto, 8));
                                        cu.AggiuntiTesto(54, 16, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                                        cu.AggiuntiTesto(17, 19, formattavalore(rigo.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                                        cu.AggiuntiTesto(30, 19, formattavalore(rigo.ImpostaSostPremiConiugeNonTrattenuto, 8));
                                        cu.AggiuntiTesto(48, 19, formattavalore(rigo.AccontoTassSepConiugeImpostaTrattenuta, 8));
                                        cu.AggiuntiTesto(61, 19, formattavalore(rigo.AccontoTassSeparataConiugeNonTrattenuto, 8));
                                        cu.AggiuntiTesto(17, 22, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                        cu.AggiuntiTesto(27, 22, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                        cu.AggiuntiTesto(38, 22, formattavalore(rigo.swMinorAccontoIrpefConiuge));
                                        cu.AggiuntiTesto(41, 22, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                        cu.AggiuntiTesto(53, 22, rigo.AccontoAddizComConiugeCodiceComune);
                                        cu.AggiuntiTesto(62, 22, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                        cu.AggiuntiTesto(17, 25, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                        cu.AggiuntiTesto(30, 25, formattavalore(rigo.swMinorAccontoCedolareConiuge));
                                        cu.AggiuntiTesto(36, 25, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                        cu.AggiuntiTesto(49, 25, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                        cu.AggiuntiTesto(62, 25, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));
                                        // Six code and amount pairs, CodiceOnere1 to 6, three per
                                        // row on rows 27 and 29, at columns 17/21, 32/36 and
                                        // 47/51. Codes pass 1 and amounts pass 8 as the second
                                        // argument.
                                        cu.AggiuntiTesto(17, 27, formattavalore(rigo.CodiceOnere1, 1));
                                        cu.AggiuntiTesto(21, 27, formattavalore(rigo.ImportoOnere1, 8));
                                        cu.AggiuntiTesto(32, 27, formattavalore(rigo.CodiceOnere2, 1));
                                        cu.AggiuntiTesto(36, 27, formattavalore(rigo.ImportoOnere2, 8));
                                        cu.AggiuntiTesto(47, 27, formattavalore(rigo.CodiceOnere3, 1));
                                        cu.AggiuntiTesto(51, 27, formattavalore(rigo.ImportoOnere3, 8));
                                        cu.AggiuntiTesto(17, 29, formattavalore(rigo.CodiceOnere4, 1));
                                        cu.AggiuntiTesto(21, 29, formattavalore(rigo.ImportoOnere4, 8));
                                        cu.AggiuntiTesto(32, 29, formattavalore(rigo.CodiceOnere5, 1));
                                        cu.AggiuntiTesto(36, 29, formattavalore(rigo.ImportoOnere5, 8));
                                        cu.AggiuntiTesto(47, 29, formattavalore(rigo.CodiceOnere6, 1));
                                        cu.AggiuntiTesto(51, 29, formattavalore(rigo.ImportoOnere6, 8));
                                        // Rows 31 to 35 form a four-column grid at 17, 31, 45 and
                                        // 59, filled row by row from ImpostaLorda to
                                        // CreditoPerCanoniRecuperato. Row 37 starts with
                                        // TotaleDetrazioni and CreditoImpostaEstero, then moves to
                                        // columns 48 and 61 for CodiceEstero and
                                        // AnnoRedditoEstero.
                                        cu.AggiuntiTesto(17, 31, formattavalore(rigo.ImpostaLorda, 8));
                                        cu.AggiuntiTesto(31, 31, formattavalore(rigo.DetrazioniFamiliari, 8));
                                        cu.AggiuntiTesto(45, 31, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));
                                        cu.AggiuntiTesto(59, 31, formattavalore(rigo.CreditoFamiglieNumerose, 8));
                                        cu.AggiuntiTesto(17, 33, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                        cu.AggiuntiTesto(31, 33, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));
                                        cu.AggiuntiTesto(45, 33, formattavalore(rigo.DetrazioniLavoroDipendente, 8));
                                        cu.AggiuntiTesto(59, 33, formattavalore(rigo.DetrazioniOneri, 8));
                                        cu.AggiuntiTesto(17, 35, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                        cu.AggiuntiTesto(31, 35, formattavalore(rigo.CreditoPerCanoni, 8));
                                        cu.AggiuntiTesto(45, 35, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));
                                        cu.AggiuntiTesto(59, 35, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                        cu.AggiuntiTesto(17, 37, formattavalore(rigo.TotaleDetrazioni, 8));
                                        cu.AggiuntiTesto(31, 37, formattavalore(rigo.CreditoImpostaEstero, 8));
                                        cu.AggiuntiTesto(48, 37, rigo.CodiceEstero);
                                        cu.AggiuntiTesto(61, 37, formattavalore(rigo.AnnoRedditoEstero, 4));
                                        cu.AggiuntiTesto(17, 40, formattavalore(rigo.RedditoEstero, 8));
                                        cu.AggiuntiTesto(31, 40, formattavalore(rigo.ImpostaEstero, 4));
                                        cu.AggiuntiTesto(45, 40, formattavalore(rigo.CreditoApeUtilizzato, 8));
                                        cu.AggiuntiTesto(59, 40, formattavalore(rigo.CreditoApeRimborsato, 8));
                                        // Row 43 starts at column 16 with two code-and-amount
                                        // groups: CodiceBonus followed by three amounts, then
                                        // CodiceBonusAltro with BonusErogatoAltro. The rest of the
                                        // second group continues on row 45, together with
                                        // CodiceFiscaleBonusAltro written as it stands.
                                        cu.AggiuntiTesto(16, 43, formattavalore(rigo.CodiceBonus, 1));
                                        cu.AggiuntiTesto(22, 43, formattavalore(rigo.BonusErogato, 8));
                                        cu.AggiuntiTesto(33, 43, formattavalore(rigo.BonusNonErogato, 8));
                                        cu.AggiuntiTesto(44, 43, formattavalore(rigo.BonusRecuperato, 8));
                                        cu.AggiuntiTesto(55, 43, formattavalore(rigo.CodiceBonusAltro, 1));
                                        cu.AggiuntiTesto(60, 43, formattavalore(rigo.BonusErogatoAltro, 8));
                                        cu.AggiuntiTesto(17, 45, formattavalore(rigo.BonusNonErogatoAltro, 8));
                                        cu.AggiuntiTesto(29, 45, formattavalore(rigo.BonusRecuperatoAltro, 8));
                                        cu.AggiuntiTesto(42, 45, rigo.CodiceFiscaleBonusAltro);
                                        // Rows 48 to 58 hold the PrevidenzaComplementare block.
                                        // DataIscrizioneFondo uses the one-argument
                                        // formattavalore, and the three
                                        // PrevidenzaCompCodiceFiscale strings on row 58 are
                                        // written as they stand at 17, 34 and 51.
                                        cu.AggiuntiTesto(17, 48, formattavalore(rigo.PrevidenzaComplementare, 1));
                                        cu.AggiuntiTesto(22, 48, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                        cu.AggiuntiTesto(35, 48, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                        cu.AggiuntiTesto(49, 48, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                        cu.AggiuntiTesto(61, 48, formattavalore(rigo.DataIscrizioneFondo));
                                        cu.AggiuntiTesto(17, 52, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 1));
                                        cu.AggiuntiTesto(30, 52, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                        cu.AggiuntiTesto(43, 52, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                        cu.AggiuntiTesto(54, 52, formattavalore(rigo.Differenziale, 8));
                                        cu.AggiuntiTesto(68, 52, formattavalore(rigo.AnniResidui, 4));
                                        cu.AggiuntiTesto(17, 55, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                        cu.AggiuntiTesto(30, 55, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                        cu.AggiuntiTesto(43, 55, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                        cu.AggiuntiTesto(54, 55, rigo.CodiceFiscFamiliareACarico);
                                        cu.AggiuntiTesto(17, 58, rigo.PrevidenzaCompCodiceFiscale1);
                                        cu.AggiuntiTesto(34, 58, rigo.PrevidenzaCompCodiceFiscale2);
                                        cu.AggiuntiTesto(51, 58, rigo.PrevidenzaCompCodiceFiscale3);
                                        // Page 3 opens with the same header pair.
                                        cu.NuovaPagina(); //pagina3
                                        cu.AggiuntiTesto(16, 3, anagrafica_dipendente.CodiceFiscale);
                                        cu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Row 7 holds TotaleOneriEsclusiPunti1e2, then three
                                        // deductible code and amount pairs at 30/34, 44/49 and
                                        // 58/63. Codes pass 1 and amounts pass 8.
                                        cu.AggiuntiTesto(17, 7, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                        cu.AggiuntiTesto(30, 7, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                        cu.AggiuntiTesto(34, 7, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                        cu.AggiuntiTesto(44, 7, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                        cu.AggiuntiTesto(49, 7, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                        cu.AggiuntiTesto(58, 7, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                        cu.AggiuntiTesto(63, 7, formattavalore(rigo.ImportoOnereDeducibile3, 8));
                                        cu.AggiuntiTesto(17, 10, formattavalore(rigo.OneriDeducibiliSommeRestituite, 8));
                                        cu.AggiuntiTesto(30, 10, formattavalore(rigo.OneriDeducibiliResiduoAnnoPrecedente, 8));
                                        cu.AggiuntiTesto(43, 10, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                        cu.AggiuntiTesto(54, 10, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                        cu.AggiuntiTesto(17, 13, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                        cu.AggiuntiTesto(29, 13, rigo.CodiceFiscaleEnti);
                                        cu.AggiuntiTesto(42, 13, formattavalore(rigo.AssicurazioniSanitarie));
                                        // Row 16 starts at column 15 and fits six amounts between
                                        // 15 and 62, so its boxes sit closer together than the
                                        // rows around it.
                                        cu.AggiuntiTesto(15, 16, formattavalore(rigo.ContrTrattPensFrontalieri, 8));
                                        cu.AggiuntiTesto(22, 16, formattavalore(rigo.RedditiFrontalieriTD, 8));
                                        cu.AggiuntiTesto(32, 16, formattavalore(rigo.CampioneLavoroDipendente, 8));
                                        cu.AggiuntiTesto(43, 16, formattavalore(rigo.CampioneLavoroDipendenteTD, 8));
                                        cu.AggiuntiTesto(51, 16, formattavalore(rigo.CampionePensione, 8));
                                        cu.AggiuntiTesto(62, 16, formattavalore(rigo.CampionePensioneOrfani, 8));
                                        cu.AggiuntiTesto(17, 19, formattavalore(rigo.PensioneOrfani, 8));
                                        cu.AggiuntiTesto(27, 19, formattavalore(rigo.GiorniMarittimi, 3));
                                        cu.AggiuntiTesto(38, 19, formattavalore(rigo.AltriRedditi, 3));
                                        cu.AggiuntiTesto(47, 19, formattavalore(rigo.AbitazionePrincipale, 8));
                                        cu.AggiuntiTesto(57, 19, formattavalore(rigo.PeriodoPensione, 3));
                                        // Each RedditiEsentiCodice string is written as it stands,
                                        // with its amount three columns to its right formatted
                                        // with 5. AnnoBonusStockOption on the same row passes 4,
                                        // and the two other stock option amounts pass 5.
                                        cu.AggiuntiTesto(17, 22, rigo.RedditiEsentiCodice);
                                        cu.AggiuntiTesto(20, 22, formattavalore(rigo.RedditiEsenti, 5));
                                        cu.AggiuntiTesto(27, 22, rigo.RedditiEsentiCodice2);
                                        cu.AggiuntiTesto(30, 22, formattavalore(rigo.RedditiEsenti2, 5));
                                        cu.AggiuntiTesto(37, 22, formattavalore(rigo.AnnoBonusStockOption, 4));
                                        cu.AggiuntiTesto(45, 22, formattavalore(rigo.EccedenzaBonusStockOption, 5));
                                        cu.AggiuntiTesto(53, 22, formattavalore(rigo.RitenuteBonusStockOption, 5));
                                        // Row 26 mixes formatted amounts, the one-argument
                                        // ApplicazioneMaggioreRitenuta, the CasiParticolari string
                                        // written as it stands, and two amounts at 58 and 64, only
                                        // six columns apart.
                                        cu.AggiuntiTesto(17, 26, formattavalore(rigo.IrpefPost2802AnnoPrec, 8));
                                        cu.AggiuntiTesto(29, 26, formattavalore(rigo.IrpefPost2802, 8));
                                        cu.AggiuntiTesto(40, 26, formattavalore(rigo.IrpefDaVersare, 8));
                                        cu.AggiuntiTesto(50, 26, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                        cu.AggiuntiTesto(54, 26, rigo.CasiParticolari);
                                        cu.AggiuntiTesto(58, 26, formattavalore(rigo.AltriDatiQuotaTFR, 8));
                                        cu.AggiuntiTesto(64, 26, formattavalore(rigo.ErogazioneNatura, 8));
                                        cu.AggiuntiTesto(17, 29, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                        cu.AggiuntiTesto(33, 29, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                        cu.AggiuntiTesto(49, 29, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                        // The TitoloImposta group spans rows 29 to 34.
                                        // TitoloImpostaTitolo and TitoloImpostaCodiceFiscale are
                                        // written as they stand, and TitoloImpostaInizio uses the
                                        // one-argument formattavalore.
                                        cu.AggiuntiTesto(17, 31, formattavalore(rigo.TitoloImpostaCausale, 1));
                                        cu.AggiuntiTesto(22, 31, formattavalore(rigo.TitoloImpostaRedditiAltro, 8));
                                        cu.AggiuntiTesto(34, 31, rigo.TitoloImpostaTitolo);
                                        cu.AggiuntiTesto(39, 31, formattavalore(rigo.TitoloImpostaRitenuteAltro, 8));
                                        cu.AggiuntiTesto(51, 31, formattavalore(rigo.TitoloImpostaRitenuteSospeseAltro, 2));
                                        cu.AggiuntiTesto(62, 31, formattavalore(rigo.TitoloImpostaAnniPartecipazione, 2));
                                        cu.AggiuntiTesto(65, 31, formattavalore(rigo.TitoloImpostaMesiPartecipazione, 2));
                                        cu.AggiuntiTesto(16, 34, formattavalore(rigo.TitoloImpostaAliquota, 5));
                                        cu.AggiuntiTesto(22, 34, formattavalore(rigo.TitoloImpostaAnticReintegrate, 8));
                                        cu.AggiuntiTesto(28, 34, formattavalore(rigo.TitoloImpostaGiorni, 2));
                                        cu.AggiuntiTesto(34, 34, formattavalore(rigo.TitoloImpostaInizio));
                                        cu.AggiuntiTesto(42, 34, formattavalore(rigo.TitoloImpostaFine, 8));
                                        cu.AggiuntiTesto(44, 34, rigo.TitoloImpostaCodiceFiscale);
                                        // Rows 37 and 39 hold six LSU values. The same six, with
                                        // an Altro suffix, appear again on rows 65 and 67 in the
                                        // same order.
                                        cu.AggiuntiTesto(17, 37, formattavalore(rigo.LSUQuotaEsente, 8));
                                        cu.AggiuntiTesto(33, 37, formattavalore(rigo.LSUQuotaImponibile, 8));
                                        cu.AggiuntiTesto(47, 37, formattavalore(rigo.LSURitenuteIrpef, 8));
                                        cu.AggiuntiTesto(60, 37, formattavalore(rigo.LSUAddizionaleRegionale, 8));
                                        cu.AggiuntiTesto(17, 39, formattavalore(rigo.LSUIrpefSospesa, 8));
                                        cu.AggiuntiTesto(33, 39, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));
                                        // The TassSeparata group spans rows 43 to 47: the plain
                                        // fields first, then the ...Altro... variants. It ends
                                        // with TassSeparataCodiceFiscaleAltro written as it stands
                                        // at column 53.
                                        cu.AggiuntiTesto(17, 43, formattavalore(rigo.TassSeparataCompensiDetrazioni, 8));
                                        cu.AggiuntiTesto(32, 43, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 8));
                                        cu.AggiuntiTesto(47, 43, formattavalore(rigo.TassSeparataRitenute, 8));
                                        cu.AggiuntiTesto(62, 43, formattavalore(rigo.TassSeparataRitenuteSospese, 8));
                                        cu.AggiuntiTesto(16, 45, formattavalore(rigo.TassSeparataAnnoSuccessione, 4));
                                        cu.AggiuntiTesto(32, 45, formattavalore(rigo.TassSeparataCompensiAltroDetrazioni, 8));
                                        cu.AggiuntiTesto(47, 45, formattavalore(rigo.TassSeparataCompensiAltroNoDetrazioni, 8));
                                        cu.AggiuntiTesto(62, 45, formattavalore(rigo.TassSeparataRitentuteAltro, 8));
                                        cu.AggiuntiTesto(17, 47, formattavalore(rigo.TassSeparataRitentuteAltroSospese, 8));
                                        cu.AggiuntiTesto(32, 47, formattavalore(rigo.TassSeparataDetrazioniAltro, 8));
                                        cu.AggiuntiTesto(45, 47, formattavalore(rigo.TassSeparataPeriodoImpostaAltro, 4));
                                        cu.AggiuntiTesto(53, 47, rigo.TassSeparataCodiceFiscaleAltro);
                                        // The five RedditoCompresoPunto amounts share row 51 with
                                        // an even 11-column step: 17, 28, 39, 50 and 61.
                                        cu.AggiuntiTesto(17, 51, formattavalore(rigo.RedditoCompresoPunto1, 8));
                                        cu.AggiuntiTesto(28, 51, formattavalore(rigo.RedditoCompresoPunto2, 8));
                                        cu.AggiuntiTesto(39, 51, formattavalore(rigo.RedditoCompresoPunto3, 8));
                                        cu.AggiuntiTesto(50, 51, formattavalore(rigo.RedditoCompresoPunto4, 8));
                                        cu.AggiuntiTesto(61, 51, formattavalore(rigo.RedditoCompresoPunto5, 8));
                                        // From row 53 on, the page holds the ...Altro... values.
                                        // CodiceFiscaleAltro and TipoPassaggio are written as they
                                        // stand. Five RedditoConguagliato amounts wrap from row 53
                                        // to row 55, followed by withholding and sospese amounts
                                        // on rows 55 to 59.
                                        cu.AggiuntiTesto(17, 53, rigo.CodiceFiscaleAltro);
                                        cu.AggiuntiTesto(45, 53, rigo.TipoPassaggio);
                                        cu.AggiuntiTesto(50, 53, formattavalore(rigo.RedditoConguagliato, 8));
                                        cu.AggiuntiTesto(61, 53, formattavalore(rigo.RedditoConguagliato2, 8));
                                        cu.AggiuntiTesto(17, 55, formattavalore(rigo.RedditoConguagliato3, 8));
                                        cu.AggiuntiTesto(28, 55, formattavalore(rigo.RedditoConguagliato4, 8));
                                        cu.AggiuntiTesto(39, 55, formattavalore(rigo.RedditoConguagliato5, 8));
                                        cu.AggiuntiTesto(50, 55, formattavalore(rigo.RitenuteAltro, 8));
                                        cu.AggiuntiTesto(17, 57, formattavalore(rigo.AddizionaleRegionaleAltro, 8));
                                        cu.AggiuntiTesto(28, 57, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 8));
                                        cu.AggiuntiTesto(39, 57, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 8));
                                        cu.AggiuntiTesto(17, 59, formattavalore(rigo.RitenuteSospeseAltro, 8));
                                        cu.AggiuntiTesto(28, 59, formattavalore(rigo.AddizionaleRegionaleSospesaAltro, 8));
                                        cu.AggiuntiTesto(39, 59, formattavalore(rigo.AddizionaleComunaleAccontoSospesaAltro, 8));
                                        cu.AggiuntiTesto(50, 59, formattavalore(rigo.AddizionaleComunaleSospesaAltro, 8));
                                        // Row 62 alternates RedditiEsentiCodice...Altro strings,
                                        // written as they stand, with their amounts formatted with
                                        // 8, in two pairs at 17/21 and 31/35.
                                        cu.AggiuntiTesto(17, 62, rigo.RedditiEsentiCodice1Altro);
                                        cu.AggiuntiTesto(21, 62, formattavalore(rigo.RedditiEsentiAmmontare1Altro, 8));
                                        cu.AggiuntiTesto(31, 62, rigo.RedditiEsentiCodice2Altro);
                                        cu.AggiuntiTesto(35, 62, formattavalore(rigo.RedditiEsentiAmmontare2Altro, 8));
                                        cu.AggiuntiTesto(17, 65, formattavalore(rigo.LSUQuotaEsenteAltro, 8));
                                        cu.AggiuntiTesto(32, 65, formattavalore(rigo.LSUQuotaImponibileAltro, 8));
                                        cu.AggiuntiTesto(45, 65, formattavalore(rigo.LSURitenuteIrpefAltro, 8));
                                        cu.AggiuntiTesto(61, 65, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 8));
                                        cu.AggiuntiTesto(17, 67, formattavalore(rigo.LSUIrpefSospesaAltro, 8));
                                        cu.AggiuntiTesto(27, 67, formattavalore(rigo.LSUAddizionaleRegionaleSospesaAltro, 8));
                                        // Page 4 opens with the same header pair.
                                        cu.NuovaPagina(); //pagina4
                                        cu.AggiuntiTesto(16, 3, anagrafica_dipendente.CodiceFiscale);
                                        cu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Two premi blocks share one layout. The first uses rows 7
                                        // and 10. The second, whose property names carry a 2, uses
                                        // rows 13 and 16 at the same columns: 17, 22, 32, 44, 53,
                                        // 62 and then 15, 25, 35, 45.
                                        cu.AggiuntiTesto(17, 7, formattavalore(rigo.PremiCodice, 2));
                                        cu.AggiuntiTesto(22, 7, formattavalore(rigo.PremiAssoggettati, 8));
                                        cu.AggiuntiTesto(32, 7, formattavalore(rigo.PremiBenefit, 8));
                                        cu.AggiuntiTesto(44, 7, formattavalore(rigo.PremiBenefitPensioneComp, 8));
                                        cu.AggiuntiTesto(53, 7, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));
                                        cu.AggiuntiTesto(62, 7, formattavalore(rigo.ImpostaSostitutiva, 8));
                                        cu.AggiuntiTesto(15, 10, formattavalore(rigo.ImpostaSostitutivaSospesa, 8));
                                        cu.AggiuntiTesto(25, 10, formattavalore(rigo.PremiTassazioneOrdinaria, 8));
                                        cu.AggiuntiTesto(35, 10, formattavalore(rigo.PremiBenefitArticolo51, 8));
                                        cu.AggiuntiTesto(45, 10, formattavalore(rigo.PremiBenefitNatura, 8));
                                        cu.AggiuntiTesto(17, 13, formattavalore(rigo.PremiCodice2, 2));
                                        cu.AggiuntiTesto(22, 13, formattavalore(rigo.PremiAssoggettati2, 8));
                                        cu.AggiuntiTesto(32, 13, formattavalore(rigo.PremiBenefit2, 8));
                                        cu.AggiuntiTesto(44, 13, formattavalore(rigo.PremiBenefitPensioneComp2, 8));
                                        cu.AggiuntiTesto(53, 13, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));
                                        cu.AggiuntiTesto(62, 13, formattavalore(rigo.ImpostaSostitutiva2, 8));
                                        cu.AggiuntiTesto(15, 16, formattavalore(rigo.ImpostaSostitutivaSospesa2, 8));
                                        cu.AggiuntiTesto(25, 16, formattavalore(rigo.PremiTassazioneOrdinaria2, 8));
                                        cu.AggiuntiTesto(35, 16, formattavalore(rigo.PremiBenefit2Articolo51, 8));
                                        cu.AggiuntiTesto(45, 16, formattavalore(rigo.PremiBenefit2Natura, 8));
                                        // Rows 20 and 23 carry the ...Altro premi values and
                                        // PremiCodiceFiscale, written as it stands. Row 25 then
                                        // holds the OperazioniStraordinarie fiscal code and two
                                        // one-argument values.
                                        cu.AggiuntiTesto(16, 20, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                        cu.AggiuntiTesto(28, 20, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));
                                        cu.AggiuntiTesto(43, 20, rigo.PremiCodiceFiscale);
                                        cu.AggiuntiTesto(67, 20, formattavalore(rigo.PremiCodiceAltro, 2));
                                        cu.AggiuntiTesto(16, 23, formattavalore(rigo.PremiAssoggettatiAltro, 8));
                                        cu.AggiuntiTesto(25, 23, formattavalore(rigo.PremiBenefitAltro, 2));
                                        cu.AggiuntiTesto(34, 23, formattavalore(rigo.ImpostaSostitutivaAltro, 2));
                                        cu.AggiuntiTesto(43, 23, formattavalore(rigo.ImpostaSostitutivaSospesaAltro, 2));
                                        cu.AggiuntiTesto(52, 23, formattavalore(rigo.PremiTassazioneOrdinariaAltro, 2));
                                        cu.AggiuntiTesto(61, 23, formattavalore(rigo.PremiBenefitArticolo51Altro, 2));
                                        cu.AggiuntiTesto(16, 25, rigo.OperazioniStraordinarieCodiceFiscale);
                                        cu.AggiuntiTesto(48, 25, formattavalore(rigo.OperazioniStraordinarieVedereIstruzioni));
                                        cu.AggiuntiTesto(58, 25, formattavalore(rigo.OperazioniStraordinarieNonContinuativo));
                                        // Family data uses one row per entry: row 28 for the
                                        // Coniuge fields, row 29 for the PrimoFiglio fields, row
                                        // 30 for the unnumbered FamiliariAltro slot, and rows 31
                                        // to 36 for the loop below. All of these rows put the
                                        // fiscal code at column 33 and MesiCarico at 54.
                                        cu.AggiuntiTesto(18, 28, formattavalore(rigo.FamiliariswConiuge));
                                        cu.AggiuntiTesto(33, 28, rigo.FamiliariConiugeCodiceFiscale);
                                        cu.AggiuntiTesto(54, 28, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                                        cu.AggiuntiTesto(18, 29, formattavalore(rigo.FamiliariswPrimoFiglio));
                                        cu.AggiuntiTesto(27, 29, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                        cu.AggiuntiTesto(33, 29, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                        cu.AggiuntiTesto(54, 29, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                        cu.AggiuntiTesto(59, 29, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));
                                        cu.AggiuntiTesto(63, 29, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                        cu.AggiuntiTesto(69, 29, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));

                                        // The unnumbered FamiliariAltro properties fill row 30
                                        // through normal property access. The loop below reads the
                                        // numbered ones by name, so renaming one of those
                                        // properties on Lddettaglio770 fails only at run time, not
                                        // at compile time.
                                        cu.AggiuntiTesto(18, 30, formattavalore(rigo.FamiliariAltroswFiglio));
                                        cu.AggiuntiTesto(22, 30, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                        cu.AggiuntiTesto(27, 30, formattavalore(rigo.FamiliariAltroswDisabile));
                                        cu.AggiuntiTesto(33, 30, rigo.FamiliariAltroCodiceFiscale);
                                        cu.AggiuntiTesto(54, 30, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                        cu.AggiuntiTesto(59, 30, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));
                                        cu.AggiuntiTesto(63, 30, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                        cu.AggiuntiTesto(69, 30, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));

                                        // Family member slots 4 to 9 are read by reflection from
                                        // properties named with the slot number appended, such as
                                        // FamiliariAltroswFiglio4. Each slot goes on bridator own line:
                                        // slot 4 at row 31 and slot 9 at row 36. If a property
                                        // with one of these names is missing, GetProperty returns
                                        // null and this line throws.
                                        for (int i = 4; i < 10; i++)
                                        {
                                            // Each value is read through reflection and converted
                                            // with as. A property holding null, or a boxed value
                                            // of another type than the one named, reaches
                                            // formattavalore as null instead of throwing.
                                            cu.AggiuntiTesto(18, 30 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + i.ToString()).GetValue(rigo) as bool?));
                                            cu.AggiuntiTesto(22, 30 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString()).GetValue(rigo) as bool?));
                                            cu.AggiuntiTesto(27, 30 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString()).GetValue(rigo) as bool?));
                                            cu.AggiuntiTesto(33, 30 + (i - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i.ToString()).GetValue(rigo) as string);
                                            // MesiCarico and swMinore3Anni are converted with as
                                            // int?, and PercDetrazione with as decimal?. These
                                            // properties must hold exactly those types for their
                                            // values to reach formattavalore.
                                            cu.AggiuntiTesto(54, 30 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + i.ToString()).GetValue(rigo) as int?, 2));
                                            cu.AggiuntiTesto(59, 30 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i.ToString()).GetValue(rigo) as int?, 2));
                                            cu.AggiuntiTesto(63, 30 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + i.ToString()).GetValue(rigo) as decimal?, 3));
                                            cu.AggiuntiTesto(69, 30 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i.ToString()).GetValue(rigo) as bool?));
                                        }

                                        // FamiiliariPercentualeFamiglieNumerose sits alone at
                                        // column 49 of row 37, the row after the last slot of the
                                        // loop.
                                        cu.AggiuntiTesto(49, 37, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));
                                        // Rows 39 to 48 hold two RimborsiBeni groups. The first
                                        // has year at 17, codes at 29 and 38 and amount at 44 on
                                        // row 39, with its fiscal code and one-argument flag on
                                        // row 41. The Altro group adds a fiscal code line on row
                                        // 44, then follows a similar layout on rows 46 and 48,
                                        // with its second code at 37.
                                        cu.AggiuntiTesto(17, 39, formattavalore(rigo.RimborsiBeniAnno, 4));
                                        cu.AggiuntiTesto(29, 39, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                        cu.AggiuntiTesto(38, 39, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                        cu.AggiuntiTesto(44, 39, formattavalore(rigo.RimborsiBeniImporto, 8));
                                        cu.AggiuntiTesto(17, 41, rigo.RimborsiBeniCodiceFiscale);
                                        cu.AggiuntiTesto(45, 41, formattavalore(rigo.RimborsiBeniswDipendente));

                                        cu.AggiuntiTesto(17, 44, rigo.RimborsiBeniCodiceFiscaleAltro);
                                        cu.AggiuntiTesto(17, 46, formattavalore(rigo.RimborsiBeniAnnoAltro, 4));
                                        cu.AggiuntiTesto(29, 46, formattavalore(rigo.RimborsiBeniCodiceDetraibileAltro, 2));
                                        cu.AggiuntiTesto(37, 46, formattavalore(rigo.RimborsiBeniCodiceDeducibileAltro, 2));
                                        cu.AggiuntiTesto(44, 46, formattavalore(rigo.RimborsiBeniImportoAltro, 8));
                                        cu.AggiuntiTesto(17, 48, rigo.RimborsiBeniCodiceFiscaleSpesaAltro);
                                        cu.AggiuntiTesto(45, 48, formattavalore(rigo.RimborsiBeniswDipendenteAltro));

                                        // Three ParticolariTipologie code and amount pairs share
                                        // row 51, starting at column 16. Codes pass 2 and amounts
                                        // pass 8.
                                        cu.AggiuntiTesto(16, 51, formattavalore(rigo.ParticolariTipologieCodice, 2));
                                        cu.AggiuntiTesto(23, 51, formattavalore(rigo.ParticolariTipologieImporto, 8));
                                        cu.AggiuntiTesto(32, 51, formattavalore(rigo.ParticolariTipologieCodice2, 2));
                                        cu.AggiuntiTesto(38, 51, formattavalore(rigo.ParticolariTipologieImporto2, 8));
                                        cu.AggiuntiTesto(49, 51, formattavalore(rigo.ParticolariTipologieCodice3, 2));
                                        cu.AggiuntiTesto(53, 51, formattavalore(rigo.ParticolariTipologieImporto3, 8));
                                        // Page 5 opens with the same header pair.
                                        cu.NuovaPagina(); //pagina5
                                        cu.AggiuntiTesto(16, 3, anagrafica_dipendente.CodiceFiscale);
                                        cu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Row 7 holds DatiPrevidenzialiMatricolaAzienda written as
                                        // it stands, two one-argument flags, and three amounts
                                        // formatted with 10.
                                        cu.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                        cu.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                        cu.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                        cu.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                        cu.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                        cu.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));

                                        // Some month boxes use an AggiuntiTesto overload with
                                        // three extra arguments. For months 01 to 12, rows 10, 26
                                        // and 29 repeat the same pattern of second values: 1,
                                        // none, -1, -2, 2, none, none, none, -2, 2, none, none.
                                        // The leading all-months box on rows 10 and 26 uses 2.
                                        cu.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                        cu.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                        cu.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                        cu.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                        cu.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                        cu.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                        cu.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                        cu.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                        cu.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                        cu.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                        cu.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                        cu.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                        cu.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                                        // Row 14 mixes INPDAP strings written as they stand, the
                                        // one-argument NoiPaDichiarante, and the INPDAPCassa
                                        // fields packed between columns 50 and 66, some only one
                                        // column apart.
                                        cu.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                        cu.AggiuntiTesto(34, 14, rigo.INPDAPCodiceIdentificativo);
                                        cu.AggiuntiTesto(40, 14, formattavalore(rigo.NoiPaDichiarante));
                                        cu.AggiuntiTesto(44, 14, rigo.INPDAPCodiceIdentificativoMEF);
                                        cu.AggiuntiTesto(50, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                        cu.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                        cu.AggiuntiTesto(57, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                        cu.AggiuntiTesto(59, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                        cu.AggiuntiTesto(61, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                        cu.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));

                                        // Rows 17, 20 and 23 each hold five INPDAP amounts at
                                        // columns 16, 27, 38, 50 and 60, all formatted with 10.
                                        // Two more follow at 16 and 27 on row 26.
                                        cu.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                        cu.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                        cu.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                        cu.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                        cu.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));
                                        cu.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                        cu.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                        cu.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                        cu.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                        cu.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                        cu.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                        cu.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                        cu.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                        cu.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                        cu.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                        cu.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                        cu.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));
                                        // Row 26 continues with the INPDAPUniemens boxes from
                                        // column 38 to 61, mostly two columns apart, with
                                        // one-column steps at 47 to 48 and 56 to 57.
                                        cu.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPUniemensTutti), 2, 0, false);
                                        cu.AggiuntiTesto(41, 26, formattavalore(rigo.INPDAPUniemens01), 1, 0, false);
                                        cu.AggiuntiTesto(43, 26, formattavalore(rigo.INPDAPUniemens02));
                                        cu.AggiuntiTesto(45, 26, formattavalore(rigo.INPDAPUniemens03), -1, 0, false);
                                        cu.AggiuntiTesto(47, 26, formattavalore(rigo.INPDAPUniemens04), -2, 0, false);
                                        cu.AggiuntiTesto(48, 26, formattavalore(rigo.INPDAPUniemens05), 2, 0, false);
                                        cu.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPUniemens06));
                                        cu.AggiuntiTesto(52, 26, formattavalore(rigo.INPDAPUniemens07));
                                        cu.AggiuntiTesto(54, 26, formattavalore(rigo.INPDAPUniemens08));
                                        cu.AggiuntiTesto(56, 26, formattavalore(rigo.INPDAPUniemens09), -2, 0, false);
                                        cu.AggiuntiTesto(57, 26, formattavalore(rigo.INPDAPUniemens10), 2, 0, false);
                                        cu.AggiuntiTesto(59, 26, formattavalore(rigo.INPDAPUniemens11));
                                        cu.AggiuntiTesto(61, 26, formattavalore(rigo.INPDAPUniemens12));

                                        // Row 29 starts at column 15 with
                                        // INPDAPCodiceFiscaleSoggetto written as it stands, then
                                        // twelve INPDAPPeriodoDenuncia boxes.
                                        // INPDAPCodiceFiscaleConguaglio follows at 55.
                                        cu.AggiuntiTesto(15, 29, rigo.INPDAPCodiceFiscaleSoggetto);
                                        cu.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1, 0, false);
                                        cu.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                        cu.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1, 0, false);
                                        cu.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2, 0, false);
                                        cu.AggiuntiTesto(38, 29, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2, 0, false);
                                        cu.AggiuntiTesto(40, 29, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                        cu.AggiuntiTesto(42, 29, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                        cu.AggiuntiTesto(44, 29, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                        cu.AggiuntiTesto(46, 29, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2, 0, false);
                                        cu.AggiuntiTesto(47, 29, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2, 0, false);
                                        cu.AggiuntiTesto(49, 29, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                        cu.AggiuntiTesto(51, 29, formattavalore(rigo.INPDAPPeriodoDenuncia12));
                                        cu.AggiuntiTesto(55, 29, rigo.INPDAPCodiceFiscaleConguaglio);
                                        // Row 32 opens with INPDAPImponibileConguaglio formatted
                                        // with 8 and CodiceFiscalePerDenuncia written as it
                                        // stands.
                                        cu.AggiuntiTesto(17, 32, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                        cu.AggiuntiTesto(27, 32, rigo.CodiceFiscalePerDenuncia);
                                        cu.AggiuntiTesto(41, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1, 0, false);
                                        cu.AggiuntiTesto(43, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                        cu.AggiuntiTesto(45, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), -1, 0, false);
                                        cu.AggiuntiTesto(46, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), -2, 0, false);
                                        cu.AggiuntiTesto(48, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 2, 0, false);
                                        cu.AggiuntiTesto(50, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                        cu.AggiuntiTesto(52, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                        cu.AggiuntiTesto(54, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                        cu.AggiuntiTesto(56, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), -2, 0, false);
                                        cu.AggiuntiTesto(57, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 2, 0, false);
                                        cu.AggiuntiTesto(59, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                        cu.AggiuntiTesto(61, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                        // Row 35 holds the four DatiPrevidCollaboratori amounts at
                                        // 16, 30, 45 and 57, each formatted with 10.
                                        cu.AggiuntiTesto(16, 35, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                        cu.AggiuntiTesto(30, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                        cu.AggiuntiTesto(45, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                        cu.AggiuntiTesto(57, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                        // Row 38 holds the DatiPrevidenzialiswMesiCollab boxes in
                                        // a tight run from 16 to 38, then
                                        // DatiPrevidenzialiTipoParasubordinato and
                                        // DatiPrevidenzialiCodiceFiscalePPAA as strings at 42 and
                                        // 48.
                                        cu.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                        cu.AggiuntiTesto(19, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                                        cu.AggiuntiTesto(21, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -1, 0, false);
                                        cu.AggiuntiTesto(22, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -1, 0, false);
                                        cu.AggiuntiTesto(24, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                        cu.AggiuntiTesto(26, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                        cu.AggiuntiTesto(28, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                        cu.AggiuntiTesto(29, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                        cu.AggiuntiTesto(31, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                        cu.AggiuntiTesto(33, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                        cu.AggiuntiTesto(35, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                        cu.AggiuntiTesto(37, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                        cu.AggiuntiTesto(38, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                        cu.AggiuntiTesto(42, 38, rigo.DatiPrevidenzialiTipoParasubordinato);
                                        cu.AggiuntiTesto(48, 38, rigo.DatiPrevidenzialiCodiceFiscalePPAA);
                                        // Rows 41 to 45 hold the AltriEnti block: four strings
                                        // written as they stand (fiscal code, Denominazione,
                                        // CodiceAzienda, Categoria), four amounts formatted with
                                        // 8, and the one-argument AltriEntiswAltriContributi with
                                        // its amount.
                                        cu.AggiuntiTesto(16, 41, rigo.AltriEntiCodiceFiscale);
                                        cu.AggiuntiTesto(31, 41, rigo.AltriEntiDenominazione);
                                        cu.AggiuntiTesto(17, 43, rigo.AltriEntiCodiceAzienda);
                                        cu.AggiuntiTesto(29, 43, rigo.AltriEntiCategoria);
                                        cu.AggiuntiTesto(37, 43, formattavalore(rigo.AltriEntiImponibile, 8));
                                        cu.AggiuntiTesto(49, 43, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                        cu.AggiuntiTesto(17, 45, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                        cu.AggiuntiTesto(29, 45, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                        cu.AggiuntiTesto(43, 45, formattavalore(rigo.AltriEntiswAltriContributi));
                                        cu.AggiuntiTesto(48, 45, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));
                                        // Row 49 holds the INAIL line. INAILQualifica is written
                                        // as it stands at 17, and INAILPAT goes through
                                        // scrivalternato with 11 right beside it at 18.
                                        cu.AggiuntiTesto(17, 49, rigo.INAILQualifica);

                                        cu.AggiuntiTesto(18, 49, scrivalternato(rigo.INAILPAT, 11));
                                        // Only the day and month of INAILDataInizio are printed,
                                        // each as two digits in its own box. A date of 3 July
                                        // gives "03" at column 42 and "07" at column 45. The year
                                        // is never written, and a null date leaves both boxes out.
                                        if (rigo.INAILDataInizio != null)
                                        {
                                            cu.AggiuntiTesto(42, 49, ((DateTime)rigo.INAILDataInizio).Day.ToString("00"));
                                            cu.AggiuntiTesto(45, 49, ((DateTime)rigo.INAILDataInizio).Month.ToString("00"));
                                        }

                                        // INAILDataIFine follows the same rule at columns 51 and
                                        // 54.
                                        if (rigo.INAILDataIFine != null)
                                        {
                                            cu.AggiuntiTesto(51, 49, ((DateTime)rigo.INAILDataIFine).Day.ToString("00"));
                                            cu.AggiuntiTesto(54, 49, ((DateTime)rigo.INAILDataIFine).Month.ToString("00"));
                                        }
                                        cu.AggiuntiTesto(61, 49, rigo.INAILCodiceComune);
                                        cu.AggiuntiTesto(69, 49, formattavalore(rigo.INAILPersonaleViaggiante));
                                        // Page 6 opens with the same header pair.
                                        cu.NuovaPagina(); //pagina6
                                        cu.AggiuntiTesto(16, 3, anagrafica_dipendente.CodiceFiscale);
                                        cu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Rows 8 and 10 hold five TFR amounts each at columns 15,
                                        // 26, 37, 48 and 59, all formatted with 10. Row 12 stops
                                        // after three.
                                        cu.AggiuntiTesto(15, 8, formattavalore(rigo.TFRSommeAnno, 10));
                                        cu.AggiuntiTesto(26, 8, formattavalore(rigo.TFRAccontiAnno, 10));
                                        cu.AggiuntiTesto(37, 8, formattavalore(rigo.TFRDetrazioniAnno, 10));
                                        cu.AggiuntiTesto(48, 8, formattavalore(rigo.TFRRitenuteAnno, 10));
                                        cu.AggiuntiTesto(59, 8, formattavalore(rigo.TFRRitenuteSospeseAnno, 10));
                                        cu.AggiuntiTesto(15, 10, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 10));
                                        cu.AggiuntiTesto(26, 10, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 10));
                                        cu.AggiuntiTesto(37, 10, formattavalore(rigo.TFRQuoteSpettanti2122, 10));
                                        cu.AggiuntiTesto(48, 10, formattavalore(rigo.TFRAccantonamentoAl2000, 10));
                                        cu.AggiuntiTesto(59, 10, formattavalore(rigo.TFRAccantonamentoDal2001, 10));
                                        cu.AggiuntiTesto(15, 12, formattavalore(rigo.TFRVersatoAlFondoAl2000, 10));
                                        cu.AggiuntiTesto(26, 12, formattavalore(rigo.TFRVersatoAlFondoDal2001, 10));
                                        cu.AggiuntiTesto(37, 12, formattavalore(rigo.TFRVersatoAlFondoDal2007, 10));
                                        // These two TFR dates use the one-argument formattavalore.
                                        // The page 1 dates, by contrast, are null-checked and
                                        // formatted in this method with a fixed pattern.
                                        cu.AggiuntiTesto(17, 16, formattavalore(rigo.TFRDataInizioRapportoLavoro));
                                        cu.AggiuntiTesto(27, 16, formattavalore(rigo.TFRDataCessazioneRapportoLavoro));
                                        cu.AggiuntiTesto(37, 16, formattavalore(rigo.TFRQuotaEccedente, 10));
                                        cu.AggiuntiTesto(50, 16, formattavalore(rigo.TFRGiorniSospensione, 3));
                                        // A few boxes use the extended overload with 4, 0, false:
                                        // TFRswTempoDeterminato, and on rows 20 and 29 the month
                                        // boxes after the commisurazione and convenzionale years.
                                        // TFRIndennitaEquipollenteTipoRata on row 20 does too.
                                        // Their neighbours use the plain call.
                                        cu.AggiuntiTesto(54, 16, formattavalore(rigo.TFRswTempoDeterminato), 4, 0, false);
                                        cu.AggiuntiTesto(58, 16, rigo.TFRCodiceFiscaleOperazioniStraordinarie);
                                        // Row 20 pairs years and months in boxes formatted with 2,
                                        // then TFRPercentualePartTime with 6, and then the
                                        // TFRIndennitaEquipollente values.
                                        cu.AggiuntiTesto(16, 20, formattavalore(rigo.TFRAnniCommisurazione, 2));
                                        cu.AggiuntiTesto(19, 20, formattavalore(rigo.TFRMesiCommisurazione, 2), 4, 0, false);
                                        cu.AggiuntiTesto(23, 20, formattavalore(rigo.TFRAnnoConvenzionale, 2));
                                        cu.AggiuntiTesto(25, 20, formattavalore(rigo.TFRMesiConvenzionale, 2), 4, 0, false);
                                        cu.AggiuntiTesto(29, 20, formattavalore(rigo.TFRAnniPartTime, 2));
                                        cu.AggiuntiTesto(32, 20, formattavalore(rigo.TFRMesiPartTime, 2));
                                        cu.AggiuntiTesto(34, 20, formattavalore(rigo.TFRPercentualePartTime, 6));
                                        cu.AggiuntiTesto(40, 20, formattavalore(rigo.TFRIndennitaEquipollenteErogata, 10));
                                        cu.AggiuntiTesto(52, 20, rigo.TFRTitoloIndennitaEquipollenteErogata);
                                        cu.AggiuntiTesto(55, 20, formattavalore(rigo.TFRIndennitaEquipollenteRata, 2));
                                        cu.AggiuntiTesto(57, 20, formattavalore(rigo.TFRIndennitaEquipollenteTipoRata, 2), 4, 0, false);
                                        cu.AggiuntiTesto(60, 20, formattavalore(rigo.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                                        // Row 24 carries the
                                        // TFRIndennitaEquipollAnnoUltimaErogazione year and the
                                        // TFRAltreIndennita values. TFRAltreIndennitaErogateTitolo
                                        // is written as it stands.
                                        cu.AggiuntiTesto(17, 24, formattavalore(rigo.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                                        cu.AggiuntiTesto(21, 24, formattavalore(rigo.TFRAltreIndennitaErogate, 10));
                                        cu.AggiuntiTesto(33, 24, rigo.TFRAltreIndennitaErogateTitolo);
                                        cu.AggiuntiTesto(37, 24, formattavalore(rigo.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                                        cu.AggiuntiTesto(43, 24, formattavalore(rigo.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                                        cu.AggiuntiTesto(54, 24, formattavalore(rigo.TFRAltreIndennitaCodFiscaleSostituto, 2));
                                        // Rows 29 and 32 follow the year, month and part-time
                                        // pattern of row 20 for the TFR2000IndEquip fields,
                                        // shifted by one or two columns. Row 32 then adds the
                                        // AmmontareDestinatoAFondo, PercentualeDestinatoAFondo and
                                        // RiduzioniFondo amounts.
                                        cu.AggiuntiTesto(16, 29, formattavalore(rigo.TFR2000IndEquipAnniCommisurazione, 2));
                                        cu.AggiuntiTesto(19, 29, formattavalore(rigo.TFR2000IndEquipMesiCommisurazione, 2), 4, 0, false);
                                        cu.AggiuntiTesto(23, 29, formattavalore(rigo.TFR2000IndEquipAnniConvenzionali, 2));
                                        cu.AggiuntiTesto(26, 29, formattavalore(rigo.TFR2000IndEquipMesiConvenzionali, 2), 4, 0, false);
                                        cu.AggiuntiTesto(30, 29, formattavalore(rigo.TFR2000IndEquipAnniPartTime, 2));
                                        cu.AggiuntiTesto(32, 29, formattavalore(rigo.TFR2000IndEquipMesiiPartTime, 2));
                                        cu.AggiuntiTesto(35, 29, formattavalore(rigo.TFR2000IndEquipPercentualePartTime, 6));
                                        cu.AggiuntiTesto(41, 29, formattavalore(rigo.TFR2000IndEquipAmmontareMaturato, 10));
                                        cu.AggiuntiTesto(52, 29, formattavalore(rigo.TFR2000IndEquipAmmontareErogato, 10));
                                        cu.AggiuntiTesto(63, 29, rigo.TFR2000IndEquipAmmontareErogatoTitolo);
                                        cu.AggiuntiTesto(65, 29, formattavalore(rigo.TFR2000IndEquipRata, 2));
                                        cu.AggiuntiTesto(67, 29, formattavalore(rigo.TFR2000IndEquipTipoRata, 2));
                                        cu.AggiuntiTesto(17, 32, formattavalore(rigo.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                                        cu.AggiuntiTesto(30, 32, formattavalore(rigo.TFR2000IndEquipAnnoUltimaErogazione, 4));
                                        cu.AggiuntiTesto(37, 32, formattavalore(rigo.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                                        cu.AggiuntiTesto(42, 32, formattavalore(rigo.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                                        cu.AggiuntiTesto(53, 32, formattavalore(rigo.TFR2000IndEquipRiduzioniFondo, 10));
                                        // Row 36 holds the TFR2000AltreInden values, with
                                        // TFR2000AltreIndenAmmontareErogatoTitolo written as it
                                        // stands at column 28.
                                        cu.AggiuntiTesto(16, 36, formattavalore(rigo.TFR2000AltreIndenAmmontareErogato, 10));
                                        cu.AggiuntiTesto(28, 36, rigo.TFR2000AltreIndenAmmontareErogatoTitolo);
                                        cu.AggiuntiTesto(30, 36, formattavalore(rigo.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                                        cu.AggiuntiTesto(42, 36, formattavalore(rigo.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                                        cu.AggiuntiTesto(49, 36, formattavalore(rigo.TFR2000AltreIndenCodFiscSostituto, 10));
                                        // Row 40 starts with two one-argument values,
                                        // TFR2001DatoreLavoro and TFR2001FondoTesoreria.
                                        cu.AggiuntiTesto(17, 40, formattavalore(rigo.TFR2001DatoreLavoro));
                                        cu.AggiuntiTesto(23, 40, formattavalore(rigo.TFR2001FondoTesoreria));
                                        // TFR2001CFDatoreLavoro is right-aligned in 16 characters.
                                        // An 11-character code gets 5 leading spaces, a
                                        // 16-character code is unchanged, and a longer one is
                                        // written whole. A null value writes nothing.
                                        if (rigo.TFR2001CFDatoreLavoro != null)
                                            cu.AggiuntiTesto(32, 40, rigo.TFR2001CFDatoreLavoro.PadLeft(16));
                                        // Rows 43 and 46 hold the TFR2001IndEquip group. Unlike
                                        // the TFR and TFR2000 rows above, none of its boxes use
                                        // the extended overload.
                                        cu.AggiuntiTesto(17, 43, formattavalore(rigo.TFR2001IndEquipAnniCommisurazione, 2));
                                        cu.AggiuntiTesto(19, 43, formattavalore(rigo.TFR2001IndEquipMesiCommisurazione, 2));
                                        cu.AggiuntiTesto(26, 43, formattavalore(rigo.TFR2001IndEquipAnniConvenzionali, 2));
                                        cu.AggiuntiTesto(29, 43, formattavalore(rigo.TFR2001IndEquipMesiiConvenzionali, 2));
                                        cu.AggiuntiTesto(36, 43, formattavalore(rigo.TFR2001IndEquipAnniPartTime, 2));
                                        cu.AggiuntiTesto(39, 43, formattavalore(rigo.TFR2001IndEquipMesiPartTime, 2));
                                        cu.AggiuntiTesto(42, 43, formattavalore(rigo.TFR2001IndEquipPercentualePartTime, 5));
                                        cu.AggiuntiTesto(52, 43, formattavalore(rigo.TFR2001IndEquipImportoMaturato, 8));
                                        cu.AggiuntiTesto(62, 43, formattavalore(rigo.TFR2001IndEquipAmmontareErogato, 8));
                                        cu.AggiuntiTesto(17, 46, rigo.TFR2001IndEquipAmmontareErogatoTitolo);
                                        cu.AggiuntiTesto(20, 46, formattavalore(rigo.TFR2001IndEquipAmmontareErogRata, 1));
                                        cu.AggiuntiTesto(22, 46, formattavalore(rigo.TFR2001IndEquipAmmontareErogTipoRata, 1));
                                        cu.AggiuntiTesto(29, 46, formattavalore(rigo.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                                        cu.AggiuntiTesto(52, 46, formattavalore(rigo.TFR2001IndEquipAnnoUltimaErogazione, 4));
                                        cu.AggiuntiTesto(62, 46, formattavalore(rigo.TFR2001IndEquipAmmontareDestinatoFondo, 8));
                                        // Row 50 holds the TFR2001AltreInden values, with
                                        // TFR2001IncentivoEsodoCodFiscSostituto written as it
                                        // stands at column 53.
                                        cu.AggiuntiTesto(17, 50, formattavalore(rigo.TFR2001AltreIndenAmmontareErogato, 8));
                                        cu.AggiuntiTesto(28, 50, rigo.TFR2001AltreIndenAmmontareErogatoTitoli);
                                        cu.AggiuntiTesto(32, 50, formattavalore(rigo.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                                        cu.AggiuntiTesto(42, 50, formattavalore(rigo.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                                        cu.AggiuntiTesto(53, 50, rigo.TFR2001IncentivoEsodoCodFiscSostituto);
                                        // Rows 55 and 57 carry the FormaCapitale fields.
                                        // FormaCapitaleAmmontareErogatoTitolo and
                                        // FormaCapitaleCodiceFiscaleSostituto are written as they
                                        // stand.
                                        cu.AggiuntiTesto(17, 55, formattavalore(rigo.FormaCapitaleNaturaIscritto, 1));
                                        cu.AggiuntiTesto(25, 55, formattavalore(rigo.FormaCapitaleAnniContribuzione, 1));
                                        cu.AggiuntiTesto(27, 55, formattavalore(rigo.FormaCapitaleMesiContribuzione, 1));
                                        cu.AggiuntiTesto(39, 55, formattavalore(rigo.FormaCapitaleAmmontareErogato, 8));
                                        cu.AggiuntiTesto(52, 55, rigo.FormaCapitaleAmmontareErogatoTitolo);
                                        cu.AggiuntiTesto(62, 55, formattavalore(rigo.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                                        cu.AggiuntiTesto(16, 57, formattavalore(rigo.FormaCapitaleAnnoUltimaErogazione, 4));
                                        cu.AggiuntiTesto(26, 57, rigo.FormaCapitaleCodiceFiscaleSostituto);
                                        cu.AggiuntiTesto(52, 57, formattavalore(rigo.FormaCapitaleCasella478, 1));
                                        cu.AggiuntiTesto(62, 57, formattavalore(rigo.FormaCapitaleTFRDestinatoFondo, 8));
                                        // Row 62 holds the FormaCapitale2001 fields. The title
                                        // string is written as it stands, and
                                        // FormaCapitale2001VecchiIscritti at column 68 uses the
                                        // one-argument formattavalore.
                                        cu.AggiuntiTesto(16, 62, formattavalore(rigo.FormaCapitale2001AnniContribuzione, 2));
                                        cu.AggiuntiTesto(19, 62, formattavalore(rigo.FormaCapitale2001MesiContribuzione, 2));
                                        cu.AggiuntiTesto(26, 62, formattavalore(rigo.FormaCapitale2001AmmontareErogato, 8));
                                        cu.AggiuntiTesto(36, 62, rigo.FormaCapitale2001AmmontareErogatoTitolo);
                                        cu.AggiuntiTesto(41, 62, formattavalore(rigo.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                                        cu.AggiuntiTesto(51, 62, formattavalore(rigo.FormaCapitale2001AnnoUltimaErogazione, 4));
                                        cu.AggiuntiTesto(58, 62, formattavalore(rigo.FormaCapitale2001RedditiGiaAssoggettati, 8));
                                        cu.AggiuntiTesto(68, 62, formattavalore(rigo.FormaCapitale2001VecchiIscritti));
                                        // Row 66 closes page 6 with
                                        // FormaCapitaleRetribuzioneBiennio, FormaCapitaleAliquota
                                        // formatted with 5, and the two TFRRapportiCessati
                                        // amounts.
                                        cu.AggiuntiTesto(18, 66, formattavalore(rigo.FormaCapitaleRetribuzioneBiennio, 8));
                                        cu.AggiuntiTesto(28, 66, formattavalore(rigo.FormaCapitaleAliquota, 5));
                                        cu.AggiuntiTesto(50, 66, formattavalore(rigo.TFRRapportiCessatiErogazione, 8));
                                        cu.AggiuntiTesto(61, 66, formattavalore(rigo.TFRRapportiCessatiTotaleImponibile, 8));
                                        // Page 7 opens with the same header pair.
                                        cu.NuovaPagina(); //pagina7
                                        cu.AggiuntiTesto(16, 3, anagrafica_dipendente.CodiceFiscale);
                                        cu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Rows 8 to 17 hold the TFRDatiRiepilogativi fields. The
                                        // two Clausola values are strings written right after
                                        // their Aliquota boxes, which pass 5. The remaining
                                        // amounts pass 8.
                                        cu.AggiuntiTesto(18, 8, formattavalore(rigo.TFRDatiRiepilogativiRedditoRiferimento, 8));
                                        cu.AggiuntiTesto(35, 8, formattavalore(rigo.TFRDatiRiepilogativiVedereIstruzioni));
                                        cu.AggiuntiTesto(37, 8, formattavalore(rigo.TFRDatiRiepilogativiAliquota1, 5));
                                        cu.AggiuntiTesto(43, 8, rigo.TFRDatiRiepilogativiClausola1);
                                        cu.AggiuntiTesto(45, 8, formattavalore(rigo.TFRDatiRiepilogativiAliquota2, 5));
                                        cu.AggiuntiTesto(51, 8, rigo.TFRDatiRiepilogativiClausola2);
                                        cu.AggiuntiTesto(60, 8, formattavalore(rigo.TFRDatiRiepilogativiRiduzioni, 8));
                                        cu.AggiuntiTesto(18, 11, formattavalore(rigo.TFRDatiRiepilogativiTotaleImponibile, 8));
                                        cu.AggiuntiTesto(28, 11, formattavalore(rigo.TFRDatiRiepilogativiImpostaComplessiva, 8));
                                        cu.AggiuntiTesto(39, 11, formattavalore(rigo.TFRDatiRiepilogativiDetrazioniImposta, 8));
                                        cu.AggiuntiTesto(50, 11, formattavalore(rigo.TFRDatiRiepilogativiDetrazioni200308, 8));
                                        cu.AggiuntiTesto(61, 11, formattavalore(rigo.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                                        cu.AggiuntiTesto(18, 14, formattavalore(rigo.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                                        cu.AggiuntiTesto(28, 14, formattavalore(rigo.TFRDatiRiepilogativiRitenute, 8));
                                        cu.AggiuntiTesto(39, 14, formattavalore(rigo.TFRDatiRiepilogativiRitenuteSospese, 8));
                                        cu.AggiuntiTesto(50, 14, formattavalore(rigo.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                                        cu.AggiuntiTesto(61, 14, formattavalore(rigo.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                                        cu.AggiuntiTesto(18, 17, formattavalore(rigo.TFRDatiRiepilogativiCompensaz332003, 8));
                                        cu.AggiuntiTesto(28, 17, formattavalore(rigo.TFRDatiRiepilogativiCompensazPost2007, 8));
                                        cu.AggiuntiTesto(41, 17, formattavalore(rigo.TFRDatiRiepilogativiRivalAssoggettate, 8));
                                        // Row 21 carries CodiceFiscaleDipendenteDeceduto and
                                        // CodiceFiscaleAventeDiritto as strings, then
                                        // QuotaSpettanteIndennitaErogate. ImpostaSostitutivaSaldo
                                        // fills row 24 by itself.
                                        cu.AggiuntiTesto(17, 21, rigo.CodiceFiscaleDipendenteDeceduto);
                                        cu.AggiuntiTesto(38, 21, rigo.CodiceFiscaleAventeDiritto);
                                        cu.AggiuntiTesto(61, 21, formattavalore(rigo.QuotaSpettanteIndennitaErogate, 8));
                                        cu.AggiuntiTesto(17, 24, formattavalore(rigo.ImpostaSostitutivaSaldo, 8));

                                        // Page 8 is always opened and given the header pair. Rows
                                        // other than Rigo 1 write no annotation codes on it.
                                        cu.NuovaPagina(); //pagina8
                                        cu.AggiuntiTesto(16, 3, anagrafica_dipendente.CodiceFiscale);
                                        cu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Annotazioni
                                        if (rigo.Rigo == 1)
                                        {
                                            // Annotations are fetched from the provider for each
                                            // progressive on every copy pass, so a progressive
                                            // printed in all three copies causes three
                                            // GetAnnotazioni calls.
                                            ObservableCollection<Annotazioni770> listaannotazioni_cu = provider.GetAnnotazioni(progressivo.Id);

                                            // The counter starts at 1, so the first annotation
                                            // uses case 1 of the switch below. Case 0 is reached
                                            // only by the 20th, 40th and later multiples of 20.
                                            int cnt_ann = 1;
                                            int riga = 0;
                                            foreach (Annotazioni770 annotazione in listaannotazioni_cu)
                                            {
                                                // The counter modulo 20 picks one of twenty fixed
                                                // values for riga. Annotation 1 gives 19, annotation
                                                // 2 gives 22, annotation 19 gives 68, annotation 20
                                                // gives 17, and annotation 21 gives 19 again.
                                                switch (cnt_ann % 20)
                                                {
                                                    case 0:
                                                        riga = 17;
                                                        break;
                                                    case 1:
                                                        riga = 19;
                                                        break;
                                                    case 2:
                                                        riga = 22;
                                                        break;
                                                    case 3:
                                                        riga = 25;
                                                        break;
                                                    case 4:
                                                        riga = 27;
                                                        break;
                                                    case 5:
                                                        riga = 30;
                                                        break;
                                                    case 6:
                                                        riga = 33;
                                                        break;
                                                    case 7:
                                                        riga = 36;
                                                        break;
                                                    case 8:
                                                        riga = 38;
                                                        break;
                                                    case 9:
                                                        riga = 41;
                                                        break;
                                                    case 10:
                                                        riga = 43;
                                                        break;
                                                    case 11:
                                                        riga = 46;
                                                        break;
                                                    case 12:
                                                        riga = 49;
                                                        break;
                                                    case 13:
                                                        riga = 52;
                                                        break;
                                                    case 14:
                                                        riga = 55;
                                                        break;
                                                    case 15:
                                                        riga = 57;
                                                        break;
                                                    case 16:
                                                        riga = 60;
                                                        break;
                                                    case 17:
                                                        riga = 63;
                                                        break;
                                                    case 18:
                                                        riga = 65;
                                                        break;
                                                    case 19:
                                                        riga = 68;
                                                        break;
                                                }
                                                // colonna comes from the counter's range: 1 to 19
                                                // give 6, 20 to 39 give 8, and 40 or more give 10.
                                                // So annotation 20 uses riga 17 with colonna 8,
                                                // annotation 21 uses 19 with 8, and annotation 40
                                                // uses 17 with 10.
                                                int colonna = 0;
                                                if (cnt_ann < 20)
                                                    colonna = 6;
                                                if (cnt_ann > 19 && cnt_ann < 40)
                                                    colonna = 8;
                                                if (cnt_ann > 39)
                                                    colonna = 10;

                                                // Only the annotation's Codice is written, with riga
                                                // as the first AggiuntiTesto argument and colonna as
                                                // the second.
                                                cu.AggiuntiTesto(riga, colonna, annotazione.Codice);


                                                // The counter advances after writing, so positions
                                                // follow the order in which GetAnnotazioni returned
                                                // the annotations.
                                                ++cnt_ann;
                                            }

                                        }

                                        // One cloned form, with all bridator pages, is added per row
                                        // and copy. When double-sided output is on, it is followed
                                        // by one back page.
                                        stampe.AggiungiPdf(cu.StreamPdf());
                                        // The back page follows only the cloned form. An
                                        // anagrafica page added for Rigo 1 gets no back page of
                                        // its own.
                                        if (swFronteRetroCUD)
                                            stampe.AggiungiPdf(retrocu770.StreamPdf());
                                    }
                                }

                            }
                        }

                // The LA section runs for each company when swCULA is set, whatever the LD
                // switches are, after all of that company's LD forms. Its pages never get a back
                // page.
                if (swCULA)
                {   // stampo Parte2 lavoro autonomo
                    // These collections are replaced through the out parameters of
                    // GetDatiStampaLA.
                    ObservableCollection<Latestata770> listaprogressiviLA = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> listadettaglioLA = new ObservableCollection<Ladettaglio770>();

                    // Progress text names the current company while its LA data loads.
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // The LA data is requested again for every company, with AziendaStampa and
                    // AnnoRedditi rather than the current company. The result is narrowed to this
                    // company by Codice below.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out listaprogressiviLA, out listadettaglioLA);
                    // A null or empty result skips the section. Progressives match the company by
                    // trimmed Codice and are sorted by CodiceFiscale, as in the LD section.
                    if (listaprogressiviLA != null && listaprogressiviLA.Count > 0)
                        foreach (Latestata770 progressivo in from P
                                                             in listaprogressiviLA
                                                             where P.Codice != null && P.Codice.Trim() == aziendadastampare.Codice.Trim()
                                                             orderby P.CodiceFiscale select P)
                        {
                            // The percipient is fetched for every progressive, with no reuse of
                            // the previous lookup. The result stays in anagrafica_dipendente for
                            // the rest of this company's loop.
                            anagrafica_dipendente = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);

                            foreach (Ladettaglio770 rigo in from A
                                                            in listadettaglioLA
                                                            where (A.IdTestata == progressivo.Id)
                                                            orderby A.Rigo
                                                            select A)
                            {
                                // Only the first row adds an anagrafica page. CategorieParticolari
                                // is loaded first, so it is already on the percipient object when
                                // AnagraficaCU receives it.
                                if (rigo.Rigo == 1)
                                {
                                    anagrafica_dipendente.CategorieParticolari = provider.GetCategorieParticolari(progressivo.Id);
                                    // AnagraficaCU gets an empty copy label and a null progressive
                                    // here. The LD call passes the Ldtestata770 entry and a copy
                                    // label instead.
                                    stampe.AggiungiPdf(AnagraficaCU(string.Empty, annogenerazione, anagrafica_azienda, null, anagrafica_dipendente));
                                }
                                // Each row becomes one PDF from StampaCULA2019, appended right
                                // away. Rows of a progressive with no Rigo 1 still print, just
                                // without an anagrafica page.
                                stampe.AggiungiPdf(StampaCULA2019(anagrafica_dipendente, rigo, false).StreamPdf());
                            }
                        }
                }



            }
            // The merged document is returned as built. It may hold nothing when no company
            // matched or every switch was off.
            return stampe;
        }
    }    
}
