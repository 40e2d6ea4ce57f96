/*
 * Builds one merged PDF of summary CU certificates for income year 2020, with an optional second
 * part for self-employment records. First it picks and sorts the companies to print. Then it loads
 * every employee header, detail row and annotation in a single provider call. For each company it
 * walks the matching employee records and their rows, and for every copy switched on it fills a
 * multi-page template by grid coordinates. It appends note pages, blank duplex padding and a
 * one-page donation form where asked. Self-employment rows follow for the same company. The state
 * it shares with the rest of the view-model is the `nomefile` output name, the `StringaStampa`
 * progress text, the `sw...` print switches and the selection properties `AziendaStampa`,
 * `AttivitaStampa`, `DipendenteStampa` and `AnnoRedditi`.
 */
using Libreria;
using LibreriaPDF;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region Programmi

        // Programmi -------------------------------------------------------------------|

        #region Programma StampaCUSintetica2020

        // StampaCUSintetica2020
        private MergePdf StampaCUSintetica2020(string nomefilePDF)
        {
            // The `nomefile` field is overwritten only when the caller passes a non-blank name.
            // Otherwise the value already held by the field becomes the output name of the
            // `MergePdf` created below. The same blank or non-blank test decides the early null
            // return after the data load.
            if (!string.IsNullOrWhiteSpace(nomefilePDF)) nomefile = nomefilePDF;
            // This local year is fixed at 2020. It is used for the template names ("CUSINTETICA" +
            // 2020, "8PERMILLE" + 2020), for the company registry lookup and for `AnagraficaCU`.
            // The provider data calls use the `AnnoRedditi` property instead, so the template year
            // and the data year are set independently of each other.
            int annoredditi = 2020;
            // These empty collections are replaced by the `out` arguments of `GetDatiStampa`
            // before they are read. The initial instances are never used.
            ObservableCollection<Ldtestata770> lista770 = new();
            ObservableCollection<Lddettaglio770> lista770dettaglio = new();
            ObservableCollection<GestioneAnagrafica.Model.Aziende> listaAziendadastampare = null!;
            ObservableCollection<Annotazioni770> listaAnnotazioni770 = new();

            // prima cosa prendo la ragione sociale di tutte le aziende da stampare
            if (!(AziendaStampa is null))
            {
                // With a single company selected, the list keeps only the entries of
                // `ListaAziende` that carry its Id. If that Id is not present in `ListaAziende`,
                // the list is empty and the employee and self-employment sections print nothing
                // for any company, even though the data load still runs.
                listaAziendadastampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa?.Id));
            }
            else listaAziendadastampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(ListaAziende);

            // The company order here is the page order of the merged PDF, because companies are
            // processed one after another. Only the code "C" sorts by `Codice`; any other value
            // sorts by `RagionprineVane`. `OrdineStampaAziende` is dereferenced directly, so it
            // must be set before this method runs.
            if (OrdineStampaAziende.Codice == "C") listaAziendadastampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(listaAziendadastampare.OrderBy(x => x.Codice));
            else listaAziendadastampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(listaAziendadastampare.OrderBy(x => x.RagionprineVane));

            // `StringaStampa` is progress text. It is overwritten at each stage: here, once per
            // printed copy of a row, once per donation form and once per company's self-employment
            // load.
            StringaStampa = "Caricamento dati...";
            // One call fetches headers, detail rows and annotations for the current selection.
            // Everything later is filtered in memory: headers by company at the record loop, rows
            // by header Id, and annotations by record Id on the notes page. This keeps the
            // database round trips to one for the employee section.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out lista770, out lista770dettaglio, out listaAnnotazioni770);
            // The null return happens only when there are no headers and a file name was passed.
            // With a blank name the method goes on and returns a `MergePdf` even when the employee
            // section adds nothing, so the self-employment section can still fill it. Callers that
            // pass a name must handle a null result.
            if (lista770.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF)) return null!; else
            {
                // `mergePdf` accumulates every page stream in the order `AggiungiPdf` is called.
                // That order is company, then record, then copy pass, then row, with the donation
                // form closing each record. This makes the order of the loops below part of the
                // output layout.
                MergePdf mergePdf = new(nomefile);
                // A single blank-page template. It is streamed again each time duplex padding is
                // needed, and is replaced by a new "VUOTA" instance each time a donation form is
                // built.
                ClonePdf paginavuota = new("VUOTA");

                // Each company is processed in full before the next one: first its employee
                // records, then its self-employment records when `swCULA` is set.
                foreach (Aziende aziendadastampare in listaAziendadastampare)
                {

                    // The company registry data is loaded once per company for the fixed year. It
                    // feeds the registry page built by `AnagraficaCU` and the company tax code on
                    // the donation form. The local's type shares its name with the `AziendaStampa`
                    // selection property, but here it is the loaded company data.
                    AziendaStampa aziendadastamparde = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

                    // `percipientestampato` and the last loaded person Id are reset for each
                    // company. Together they form a one-entry cache: a person is reloaded only
                    // when the record's `IdAnagrafica` differs from the previous record's. Records
                    // are sorted by `Codice`, so a reload is saved only for adjacent records. With
                    // Ids 5, 5, 7 there are two loads; with Ids 5, 7, 5 there are three.
                    PercipienteStampa percipientestampato = new();
                    // The cache starts at 0. A record whose `IdAnagrafica` is 0 therefore matches
                    // without a load, and the empty `PercipienteStampa` created above is what gets
                    // printed for it.
                    int idanagraficaprecedentestampata = 0;

                    // The employee loop runs when CU printing is on with at least one of the three
                    // copies, or when only the donation form is wanted. Take a case with
                    // `sw8PermilleCUD` true and every copy flag false. All three copy passes leave
                    // `stampamodello` false and add no pages, so each record yields only its
                    // donation form.
                    if ((swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)) || sw8PermilleCUD)
                    {
                        // `totalepagine` counts the pages appended for the current record. It
                        // exists only to decide the duplex padding after each printed row. The
                        // per-record donation form is never counted.
                        int totalepagine = 0;
                        // Only the headers of the current company are taken, ordered by `Codice`,
                        // so records print in code order within each company.
                        foreach (Ldtestata770 progressivo in lista770.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.Codice))
                        {
                            // The counter restarts for every record. Padding therefore never
                            // carries an odd count from one person to the next.
                            totalepagine = 0;
                            if (progressivo.IdAnagrafica != idanagraficaprecedentestampata)
                            {
                                // The cached Id is updated before the load, and the loaded person
                                // stays in use for every following record with the same Id.
                                idanagraficaprecedentestampata = progressivo.IdAnagrafica;
                                percipientestampato = provider.GetDatiAnagraficiPercipiente(idanagraficaprecedentestampata, AnnoRedditi);


                            }

                            // The copy pass is the outer loop and the rows are the inner loop. All
                            // rows print for the original copy, then all rows for the plain copy,
                            // then all rows for the employer copy. Row 1 therefore opens each pass
                            // with its own registry page.
                            for (int modelloCU = 0; modelloCU < 3; modelloCU++)
                            {
                                // Rows are printed in row-number order, so row 1 with bridator header
                                // page always comes first.
                                foreach (Lddettaglio770 rigo in lista770dettaglio.Where(x => x.IdLd770 == progressivo.Id).OrderBy(x => x.Rigo))
                                {
                                    // Each copy label is padded with leading spaces so that the
                                    // three labels end at the same position. The label goes both
                                    // to the registry page and to the progress text. Only one of
                                    // the three cases can apply per pass, and a pass whose flag is
                                    // off leaves `stampamodello` false.
                                    string modello = string.Empty;
                                    bool stampamodello = false;
                                    switch (modelloCU)
                                    {
                                        case 0:
                                            if (swOriginaleCUD)
                                            {
                                                stampamodello = true;
                                                modello = "  ORIGINALE PER IL DIPENDENTE";
                                            }
                                            break;
                                        case 1:
                                            if (swCopiaCUD)
                                            {
                                                modello = "                        COPIA";
                                                stampamodello = true;
                                            }
                                            break;
                                        case 2:
                                            if (swCopiaDatoreCUD)
                                            {
                                                modello = "COPIA PER IL DATORE DI LAVORO";
                                                stampamodello = true;
                                            }
                                            break;
                                    }
                                    // When this copy is not requested, the row contributes no
                                    // pages and no counter increments for this pass. A record with
                                    // every copy flag off therefore produces no CU pages at all.
                                    if (stampamodello)
                                    {
                                        // The progress text names the company, the person and the
                                        // copy label for the row being printed.
                                        this.StringaStampa = aziendadastampare.RagionprineVane + " | " + percipientestampato.Cognome + " " + percipientestampato.Nome + " " + modello;

                                        // Only row 1 carries the registry page. It is built by
                                        // `AnagraficaCU` from the copy label, the company data,
                                        // the record and the person, and it counts as one page
                                        // towards the duplex parity.
                                        if (rigo.Rigo == 1)
                                        {
                                            mergePdf.AggiungiPdf(AnagraficaCU(modello, annoredditi, aziendadastamparde, progressivo, percipientestampato));
                                            totalepagine++;
                                        }


                                        // A fresh template clone is created for every row in every
                                        // copy pass. The three copies of a row are therefore
                                        // filled independently from the same row data.
                                        // `SpostamentoX` is set once, right after creation and
                                        // before any text is written.
                                        ClonePdf clonecu2019 = new("CUSINTETICA" + annoredditi.ToString());
                                        clonecu2019.SpostamentoX = 4f;

                                        // Every page of the clone opens with the person's tax code
                                        // at column 16 and the row number at column 70, both on
                                        // grid row 3. The same two calls are repeated after each
                                        // `NuovaPagina`, so a loose page can still be matched to
                                        // its person and row.
                                        clonecu2019.AggiuntiTesto(16, 3, percipientestampato.CodiceFiscale);
                                        clonecu2019.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // 6.1
                                        clonecu2019.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));

                                        // 6.2
                                        clonecu2019.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));

                                        // 6.3
                                        clonecu2019.AggiuntiTesto(46, 9, formattavalore(rigo.RedditiPensione, 10));

                                        // 6.4
                                        clonecu2019.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));

                                        // 7
                                        clonecu2019.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));

                                        // 8.1
                                        clonecu2019.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));

                                        // 8.2
                                        clonecu2019.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));

                                        // 8.3
                                        if (rigo.DataInizioRapportoLavoro.HasValue) clonecu2019.AggiuntiTesto(42, 13, rigo.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy")!);

                                        // 8.4
                                        if (rigo.DataFineRapportoLavoro.HasValue) clonecu2019.AggiuntiTesto(53, 13, rigo.DataFineRapportoLavoro.Value.ToString("dd MM yyyy")!);

                                        // 8.5
                                        clonecu2019.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));

                                        // 8.6
                                        clonecu2019.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);

                                        // 9.1
                                        clonecu2019.AggiuntiTesto(18, 16, formattavalore(rigo.RitenuteIrpef, 8));

                                        // 9.2
                                        clonecu2019.AggiuntiTesto(28, 16, formattavalore(rigo.AddizionaleRegionale, 8));

                                        // 9.3
                                        clonecu2019.AggiuntiTesto(40, 16, formattavalore(rigo.AddizionaleComunaleAcconto, 8));

                                        // 9.4
                                        clonecu2019.AggiuntiTesto(50, 16, formattavalore(rigo.AddizionaleComunaleSaldo, 8));

                                        // 9.5
                                        clonecu2019.AggiuntiTesto(60, 16, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));

                                        // 10.1
                                        clonecu2019.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpefSospese, 8));

                                        // 10.2
                                        clonecu2019.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));

                                        // 10.3
                                        clonecu2019.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));

                                        // 10.4
                                        clonecu2019.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));

                                        // 11.1
                                        clonecu2019.AggiuntiTesto(16, 22, formattavalore(rigo.AssistenzaFiscaleVedereIstruzioni));

                                        // 11.2
                                        clonecu2019.AggiuntiTesto(22, 22, formattavalore(rigo.Integrativo730, 1));

                                        // 11.3
                                        clonecu2019.AggiuntiTesto(27, 22, formattavalore(rigo.sw730Rettificativo, 1));

                                        // 11.4
                                        clonecu2019.AggiuntiTesto(31, 22, formattavalore(rigo.SaldoIrpefAPDichNonTrattenuto, 8));

                                        // 11.5
                                        clonecu2019.AggiuntiTesto(41, 22, formattavalore(rigo.AddRegionaleAPDichNonTrattenuto, 8));

                                        // 11.6
                                        clonecu2019.AggiuntiTesto(51, 22, formattavalore(rigo.SaldoAddComunAPDichNonTrattenuto, 8));

                                        // 11.7
                                        clonecu2019.AggiuntiTesto(60, 22, formattavalore(rigo.CedolareSeccaDichNonTrattenuto, 8));

                                        // 12.1
                                        clonecu2019.AggiuntiTesto(17, 25, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));

                                        // 12.2
                                        clonecu2019.AggiuntiTesto(26, 25, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));

                                        // 12.3
                                        clonecu2019.AggiuntiTesto(35, 25, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));

                                        // 12.4
                                        clonecu2019.AggiuntiTesto(45, 25, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));

                                        // 13.1
                                        clonecu2019.AggiuntiTesto(17, 28, formattavalore(rigo.PrimoAccontoIrpef, 8));

                                        // 13.2
                                        clonecu2019.AggiuntiTesto(26, 28, formattavalore(rigo.SecondoAccontoIrpef, 8));

                                        // 13.3
                                        clonecu2019.AggiuntiTesto(35, 28, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));

                                        // 13.4
                                        clonecu2019.AggiuntiTesto(45, 28, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));

                                        // 13.5
                                        clonecu2019.AggiuntiTesto(55, 28, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));

                                        // 14.1
                                        clonecu2019.AggiuntiTesto(16, 30, formattavalore(rigo.AccontiSospesi, 8));

                                        // 14.2
                                        clonecu2019.AggiuntiTesto(26, 30, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));

                                        // 14.3
                                        clonecu2019.AggiuntiTesto(35, 30, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));

                                        // 15.1
                                        clonecu2019.AggiuntiTesto(17, 33, formattavalore(rigo.SaldoIrpefAPConiugeNonTrattenuto, 8));

                                        // 15.2
                                        clonecu2019.AggiuntiTesto(28, 33, formattavalore(rigo.AddRegionaleAPConiugeNonTrattenuto, 8));

                                        // 15.3
                                        clonecu2019.AggiuntiTesto(39, 33, formattavalore(rigo.SaldoAddComunAPConiugeNonTrattenuto, 8));

                                        // 15.4
                                        clonecu2019.AggiuntiTesto(49, 33, formattavalore(rigo.CedolareSeccaConiugeNonTrattenuto, 8));

                                        // 16.1
                                        clonecu2019.AggiuntiTesto(17, 36, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));

                                        // 16.2
                                        clonecu2019.AggiuntiTesto(28, 36, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));

                                        // 16.3
                                        clonecu2019.AggiuntiTesto(39, 36, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));

                                        // 16.4
                                        clonecu2019.AggiuntiTesto(49, 36, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));

                                        // 17.1
                                        clonecu2019.AggiuntiTesto(18, 39, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));

                                        // 17.2
                                        clonecu2019.AggiuntiTesto(32, 39, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));

                                        // 17.3
                                        clonecu2019.AggiuntiTesto(46, 39, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));

                                        // 17.4
                                        clonecu2019.AggiuntiTesto(60, 39, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));

                                        // 17.5
                                        clonecu2019.AggiuntiTesto(18, 41, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));

                                        // 18.1
                                        clonecu2019.AggiuntiTesto(32, 41, formattavalore(rigo.AccontiSospesiConiuge, 8));

                                        // 18.2
                                        clonecu2019.AggiuntiTesto(46, 41, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));

                                        // 18.3
                                        clonecu2019.AggiuntiTesto(60, 41, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));

                                        // 19.1.1
                                        clonecu2019.AggiuntiTesto(16, 43, formattavalore(rigo.CodiceOnere1, 1));

                                        // 19.1.2
                                        clonecu2019.AggiuntiTesto(21, 43, formattavalore(rigo.ImportoOnere1, 8));

                                        // 19.1.3
                                        clonecu2019.AggiuntiTesto(31, 43, formattavalore(rigo.CodiceOnere2, 1));

                                        // 19.1.4
                                        clonecu2019.AggiuntiTesto(36, 43, formattavalore(rigo.ImportoOnere2, 8));

                                        // 19.1.5
                                        clonecu2019.AggiuntiTesto(46, 43, formattavalore(rigo.CodiceOnere3, 1));

                                        // 19.1.6
                                        clonecu2019.AggiuntiTesto(51, 43, formattavalore(rigo.ImportoOnere3, 8));

                                        // 19.2.1
                                        clonecu2019.AggiuntiTesto(16, 45, formattavalore(rigo.CodiceOnere4, 1));

                                        // 19.2.2
                                        clonecu2019.AggiuntiTesto(21, 45, formattavalore(rigo.ImportoOnere4, 8));

                                        // 19.2.3
                                        clonecu2019.AggiuntiTesto(31, 45, formattavalore(rigo.CodiceOnere5, 1));

                                        // 19.2.4
                                        clonecu2019.AggiuntiTesto(36, 45, formattavalore(rigo.ImportoOnere5, 8));

                                        // 19.2.5
                                        clonecu2019.AggiuntiTesto(46, 45, formattavalore(rigo.CodiceOnere6, 1));

                                        // 19.2.6
                                        clonecu2019.AggiuntiTesto(51, 45, formattavalore(rigo.ImportoOnere6, 8));

                                        // 20.1
                                        clonecu2019.AggiuntiTesto(18, 47, formattavalore(rigo.ImpostaLorda, 8));


                                        // 20.2
                                        clonecu2019.AggiuntiTesto(32, 47, formattavalore(rigo.DetrazioniFamiliari, 8));

                                        // 20.3
                                        clonecu2019.AggiuntiTesto(46, 47, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));

                                        // 20.4
                                        clonecu2019.AggiuntiTesto(60, 47, formattavalore(rigo.CreditoFamiglieNumerose, 8));

                                        // 20.5
                                        clonecu2019.AggiuntiTesto(18, 49, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));

                                        // 20.6
                                        clonecu2019.AggiuntiTesto(32, 49, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));

                                        // 20.7
                                        clonecu2019.AggiuntiTesto(46, 49, formattavalore(rigo.DetrazioniLavoroDipendente, 8));

                                        // 20.8
                                        clonecu2019.AggiuntiTesto(60, 49, formattavalore(rigo.DetrazioniOneri, 8));

                                        // 20.9
                                        clonecu2019.AggiuntiTesto(18, 51, formattavalore(rigo.DetrazioniCanoniLocazione, 8));

                                        // 20.10
                                        clonecu2019.AggiuntiTesto(32, 51, formattavalore(rigo.CreditoPerCanoni, 8));

                                        // 20.11
                                        clonecu2019.AggiuntiTesto(46, 51, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));

                                        // 20.12
                                        clonecu2019.AggiuntiTesto(60, 51, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));

                                        // 20.13
                                        clonecu2019.AggiuntiTesto(18, 53, formattavalore(rigo.TotaleDetrazioni, 8));

                                        // 20.14
                                        clonecu2019.AggiuntiTesto(32, 53, formattavalore(rigo.CreditoImpostaEstero, 8));

                                        // 20.15
                                        clonecu2019.AggiuntiTesto(48, 53, rigo.CodiceEstero!);

                                        // 20.16
                                        clonecu2019.AggiuntiTesto(60, 53, formattavalore(rigo.AnnoRedditoEstero, 8));

                                        // 20.17
                                        clonecu2019.AggiuntiTesto(18, 55, formattavalore(rigo.RedditoEstero, 8));

                                        // 20.18
                                        clonecu2019.AggiuntiTesto(32, 55, formattavalore(rigo.ImpostaEstero, 8));

                                        // 20.19
                                        clonecu2019.AggiuntiTesto(18, 55, formattavalore(rigo.CreditoApeUtilizzato, 8));

                                        // 20.20
                                        clonecu2019.AggiuntiTesto(32, 55, formattavalore(rigo.ImpostaEstero, 8));

                                        // 20.21
                                        clonecu2019.AggiuntiTesto(18, 58, formattavalore(rigo.CreditoApeUtilizzato, 8));

                                        // 20.22
                                        clonecu2019.AggiuntiTesto(32, 58, formattavalore(rigo.CreditoApeRimborsato, 8));

                                        // 20.23
                                        clonecu2019.AggiuntiTesto(45, 58, formattavalore(rigo.CompensoCompartoSicurezza, 8));

                                        // 20.24
                                        clonecu2019.AggiuntiTesto(54, 58, formattavalore(rigo.DetrazioneCompartoSicurezza, 8));

                                        // 20.25
                                        clonecu2019.AggiuntiTesto(62, 58, formattavalore(rigo.DetrazioneNoCompartoSicurezza, 8));

                                        // 20.26.1
                                        clonecu2019.AggiuntiTesto(16, 61, formattavalore(rigo.CodiceBonus, 1));

                                        // 20.26.2
                                        clonecu2019.AggiuntiTesto(20, 61, formattavalore(rigo.BonusErogato, 8));

                                        // 20.26.3
                                        clonecu2019.AggiuntiTesto(32, 61, formattavalore(rigo.BonusNonErogato, 8));
                                        // The counter is incremented just before `NuovaPagina`, so
                                        // each increment stands for the page just filled. The same
                                        // rule holds at each later break, which keeps the count
                                        // equal to the number of pages the clone holds.
                                        totalepagine++;
                                        clonecu2019.NuovaPagina();
                                        // The header pair is written again on the fresh page
                                        // because `NuovaPagina` starts it empty of text. Without
                                        // these two calls the second page would carry no tax code
                                        // or row number.
                                        clonecu2019.AggiuntiTesto(16, 3, percipientestampato.CodiceFiscale);
                                        clonecu2019.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // 21.1 
                                        clonecu2019.AggiuntiTesto(16, 7, formattavalore(rigo.PrevidenzaComplementare, 1));

                                        // 21.2.1 
                                        clonecu2019.AggiuntiTesto(20, 7, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));

                                        // 21.2.2
                                        clonecu2019.AggiuntiTesto(35, 7, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));


                                        // 21.3 
                                        clonecu2019.AggiuntiTesto(49, 7, formattavalore(rigo.TFRDestinatoAFondo, 8));


                                        // 21.4
                                        clonecu2019.AggiuntiTesto(61, 7, formattavalore(rigo.DataIscrizioneFondo));


                                        // 21.5
                                        clonecu2019.AggiuntiTesto(18, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));


                                        // 21.6
                                        clonecu2019.AggiuntiTesto(30, 11, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));


                                        // 21.7
                                        clonecu2019.AggiuntiTesto(43, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));

                                        // 21.8
                                        clonecu2019.AggiuntiTesto(57, 11, formattavalore(rigo.Differenziale, 8));


                                        // 21.9
                                        clonecu2019.AggiuntiTesto(68, 11, formattavalore(rigo.AnniResidui, 4));


                                        // 21.10
                                        clonecu2019.AggiuntiTesto(18, 14, formattavalore(rigo.PrevCompFamiliariACarico, 8));


                                        // 21.11
                                        clonecu2019.AggiuntiTesto(30, 14, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));


                                        // 21.12
                                        clonecu2019.AggiuntiTesto(43, 14, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));


                                        // 21.13
                                        clonecu2019.AggiuntiTesto(18, 17, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));

                                        // 21.14.1
                                        clonecu2019.AggiuntiTesto(30, 17, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                        // 21.14.2
                                        clonecu2019.AggiuntiTesto(34, 17, formattavalore(rigo.ImportoOnereDeducibile1, 8));

                                        // 21.14.3
                                        clonecu2019.AggiuntiTesto(44, 17, formattavalore(rigo.CodiceOnereDeducibile2, 1));

                                        // 21.14.4
                                        clonecu2019.AggiuntiTesto(48, 17, formattavalore(rigo.ImportoOnereDeducibile2, 8));


                                        // 21.14.5
                                        clonecu2019.AggiuntiTesto(58, 17, formattavalore(rigo.CodiceOnereDeducibile3, 1));


                                        // 21.14.6
                                        clonecu2019.AggiuntiTesto(63, 17, formattavalore(rigo.ImportoOnereDeducibile3, 8));





                                        // 21.15
                                        clonecu2019.AggiuntiTesto(18, 20, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));


                                        // 21.16
                                        clonecu2019.AggiuntiTesto(30, 20, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));


                                        // 21.17
                                        clonecu2019.AggiuntiTesto(43, 20, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));

                                        // 21.18
                                        clonecu2019.AggiuntiTesto(50, 20, formattavalore(rigo.AssicurazioniSanitarie));

                                        // 22.1
                                        clonecu2019.AggiuntiTesto(16, 24, formattavalore(rigo.ContrTrattPensFrontalieri, 6));

                                        // 22.2
                                        clonecu2019.AggiuntiTesto(25, 24, formattavalore(rigo.RedditiFrontalieriTD, 6));

                                        // 22.3
                                        clonecu2019.AggiuntiTesto(32, 24, formattavalore(rigo.CampionePensioneOrfani, 6));

                                        // 22.4.1
                                        clonecu2019.AggiuntiTesto(42, 24, rigo.RedditiEsentiCodice!);

                                        // 22.4.2
                                        clonecu2019.AggiuntiTesto(45, 24, formattavalore(rigo.RedditiEsenti, 6));

                                        // 22.4.3
                                        clonecu2019.AggiuntiTesto(52, 24, rigo.RedditiEsentiCodice2!);

                                        // 22.4.4
                                        clonecu2019.AggiuntiTesto(55, 24, formattavalore(rigo.RedditiEsenti2, 6));

                                        // 22.5
                                        clonecu2019.AggiuntiTesto(16, 27, formattavalore(rigo.IrpefPost2802AnnoPrec, 8));

                                        // 22.6
                                        clonecu2019.AggiuntiTesto(30, 27, formattavalore(rigo.IrpefDaVersare, 6));

                                        // 22.7
                                        clonecu2019.AggiuntiTesto(43, 27, formattavalore(rigo.ApplicazioneMaggioreRitenuta));

                                        // 22.8
                                        clonecu2019.AggiuntiTesto(48, 27, rigo.CasiParticolari!);

                                        // 22.9
                                        clonecu2019.AggiuntiTesto(53, 27, formattavalore(rigo.ErogazioneNatura, 6));


                                        // 22.10
                                        clonecu2019.AggiuntiTesto(17, 30, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));

                                        // 22.11
                                        clonecu2019.AggiuntiTesto(32, 30, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));

                                        // 22.12
                                        clonecu2019.AggiuntiTesto(48, 30, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));

                                        // 22.13.1
                                        clonecu2019.AggiuntiTesto(17, 33, formattavalore(rigo.LSUQuotaEsente, 8));

                                        // 22.13.2
                                        clonecu2019.AggiuntiTesto(31, 33, formattavalore(rigo.LSUQuotaImponibile, 8));

                                        // 22.13.3
                                        clonecu2019.AggiuntiTesto(45, 33, formattavalore(rigo.LSURitenuteIrpef, 8));

                                        // 22.13.4
                                        clonecu2019.AggiuntiTesto(59, 33, formattavalore(rigo.LSUAddizionaleRegionale, 8));

                                        // 22.14.1
                                        clonecu2019.AggiuntiTesto(17, 35, formattavalore(rigo.LSUIrpefSospesa, 8));

                                        // 22.14.2
                                        clonecu2019.AggiuntiTesto(31, 35, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));

                                        // 22.15.1
                                        clonecu2019.AggiuntiTesto(18, 38, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));

                                        // 22.15.2
                                        clonecu2019.AggiuntiTesto(32, 38, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));


                                        // 22.15.3
                                        clonecu2019.AggiuntiTesto(46, 38, formattavalore(rigo.TassSeparataRitenute, 6));

                                        // 22.15.4
                                        clonecu2019.AggiuntiTesto(60, 38, formattavalore(rigo.TassSeparataRitenuteSospese, 6));

                                        // 22.16.1
                                        clonecu2019.AggiuntiTesto(18, 41, formattavalore(rigo.TassSeparataSicurezza, 6));


                                        // 22.16.2
                                        clonecu2019.AggiuntiTesto(32, 41, formattavalore(rigo.TassSeparataSicurezzaDetrazioni, 6));

                                        // 22.16.3
                                        clonecu2019.AggiuntiTesto(46, 41, formattavalore(rigo.TassSeparataSicurezzaAP, 6));

                                        // 22.16.4
                                        clonecu2019.AggiuntiTesto(60, 41, formattavalore(rigo.TassSeparataSicurezzaDetrazioniAP, 6));

                                        // 22.18.1
                                        clonecu2019.AggiuntiTesto(17, 45, formattavalore(rigo.RedditoCompresoPunto1, 6));

                                        // 22.18.2
                                        clonecu2019.AggiuntiTesto(29, 45, formattavalore(rigo.RedditoCompresoPunto2, 6));

                                        // 22.18.3
                                        clonecu2019.AggiuntiTesto(40, 45, formattavalore(rigo.RedditoCompresoPunto3, 6));

                                        // 22.18.4
                                        clonecu2019.AggiuntiTesto(51, 45, formattavalore(rigo.RedditoCompresoPunto4, 6));

                                        // 22.18.5
                                        clonecu2019.AggiuntiTesto(62, 45, formattavalore(rigo.RedditoCompresoPunto5, 6));

                                        // 22.19.1
                                        clonecu2019.AggiuntiTesto(18, 47, rigo.CodiceFiscaleAltro!);

                                        // 22.19.2
                                        clonecu2019.AggiuntiTesto(51, 47, formattavalore(rigo.RedditoConguagliato, 6));

                                        // 22.19.3
                                        clonecu2019.AggiuntiTesto(62, 47, formattavalore(rigo.RedditoConguagliato2, 6));

                                        // 22.20.1
                                        clonecu2019.AggiuntiTesto(17, 49, formattavalore(rigo.RedditoConguagliato3, 6));

                                        // 22.20.2
                                        clonecu2019.AggiuntiTesto(29, 49, formattavalore(rigo.RedditoConguagliato4, 6));

                                        // 22.20.3
                                        clonecu2019.AggiuntiTesto(40, 49, formattavalore(rigo.RedditoConguagliato5, 6));

                                        // 22.20.4
                                        clonecu2019.AggiuntiTesto(51, 49, formattavalore(rigo.RitenuteAltro, 6));

                                        // 22.21.1
                                        clonecu2019.AggiuntiTesto(17, 51, formattavalore(rigo.AddizionaleRegionaleAltro, 6));

                                        // 22.21.2
                                        clonecu2019.AggiuntiTesto(29, 51, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));

                                        // 22.21.3
                                        clonecu2019.AggiuntiTesto(40, 51, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));

                                        // 22.22.1
                                        clonecu2019.AggiuntiTesto(18, 54, formattavalore(rigo.LSUQuotaEsenteAltro, 6));

                                        // 22.22.2
                                        clonecu2019.AggiuntiTesto(32, 54, formattavalore(rigo.LSUQuotaImponibileAltro, 6));

                                        // 22.22.3
                                        clonecu2019.AggiuntiTesto(46, 54, formattavalore(rigo.LSURitenuteIrpefAltro, 6));

                                        // 22.22.4
                                        clonecu2019.AggiuntiTesto(60, 54, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));

                                        // 22.23.1
                                        clonecu2019.AggiuntiTesto(17, 57, formattavalore(rigo.PremiCodice, 2));

                                        // 22.23.2
                                        clonecu2019.AggiuntiTesto(22, 57, formattavalore(rigo.PremiAssoggettati, 8));

                                        // 22.23.3
                                        clonecu2019.AggiuntiTesto(32, 57, formattavalore(rigo.PremiBenefit, 8));

                                        // 22.23.4
                                        clonecu2019.AggiuntiTesto(42, 57, formattavalore(rigo.PremiBenefitPensioneComp, 8));

                                        // 22.23.5
                                        clonecu2019.AggiuntiTesto(52, 57, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));

                                        // 22.23.6
                                        clonecu2019.AggiuntiTesto(62, 57, formattavalore(rigo.ImpostaSostitutiva, 8));

                                        // 22.24.1
                                        clonecu2019.AggiuntiTesto(17, 59, formattavalore(rigo.ImpostaSostitutivaSospesa, 6));

                                        // 22.24.2
                                        clonecu2019.AggiuntiTesto(27, 59, formattavalore(rigo.PremiTassazioneOrdinaria, 6));

                                        // 22.24.3
                                        clonecu2019.AggiuntiTesto(37, 59, formattavalore(rigo.PremiBenefitArticolo51, 6));

                                        // 22.24.4
                                        clonecu2019.AggiuntiTesto(47, 59, formattavalore(rigo.PremiBenefitNatura, 6));

                                        // 22.25.1
                                        clonecu2019.AggiuntiTesto(17, 62, formattavalore(rigo.PremiCodice2, 2));

                                        // 22.25.2
                                        clonecu2019.AggiuntiTesto(22, 62, formattavalore(rigo.PremiAssoggettati2, 8));

                                        // 22.25.3
                                        clonecu2019.AggiuntiTesto(32, 62, formattavalore(rigo.PremiBenefit2, 8));

                                        // 22.25.4
                                        clonecu2019.AggiuntiTesto(42, 62, formattavalore(rigo.PremiBenefitPensioneComp2, 8));

                                        // 22.25.5
                                        clonecu2019.AggiuntiTesto(52, 62, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));

                                        // 22.25.6
                                        clonecu2019.AggiuntiTesto(62, 62, formattavalore(rigo.ImpostaSostitutiva2, 8));

                                        // 22.26.1
                                        clonecu2019.AggiuntiTesto(17, 64, formattavalore(rigo.ImpostaSostitutivaSospesa2, 6));

                                        // 22.26.2
                                        clonecu2019.AggiuntiTesto(27, 64, formattavalore(rigo.PremiTassazioneOrdinaria2, 6));

                                        // 22.26.3
                                        clonecu2019.AggiuntiTesto(37, 64, formattavalore(rigo.PremiBenefit2Articolo51, 6));

                                        // 22.26.4
                                        clonecu2019.AggiuntiTesto(63, 64, formattavalore(rigo.PremiBenefit2Natura, 6));

                                        // 22.27.1
                                        clonecu2019.AggiuntiTesto(16, 68, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));

                                        // 22.27.2
                                        clonecu2019.AggiuntiTesto(29, 68, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));

                                        // 22.17.1
                                        clonecu2019.AggiuntiTesto(44, 68, formattavalore(rigo.PremiBenefitFormePensAP, 8));

                                        // 22.17.2
                                        clonecu2019.AggiuntiTesto(59, 68, formattavalore(rigo.PremiBenefitCtrAssistAP, 8));


                                        // This break and bridator header follow the same rule as the
                                        // earlier page break.
                                        totalepagine++;
                                        // The third page starts here. From this point the page
                                        // covers family members, the reimbursed-goods block and
                                        // the rows built in the reflection loop below.
                                        clonecu2019.NuovaPagina();
                                        clonecu2019.AggiuntiTesto(16, 3, percipientestampato.CodiceFiscale);
                                        clonecu2019.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // 23.1
                                        clonecu2019.AggiuntiTesto(17, 7, formattavalore(rigo.FamiliariswConiuge));
                                        // 23.1
                                        clonecu2019.AggiuntiTesto(33, 7, rigo.FamiliariConiugeCodiceFiscale!);

                                        // 23.1
                                        clonecu2019.AggiuntiTesto(54, 7, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));


                                        // 23.2
                                        clonecu2019.AggiuntiTesto(17, 8, formattavalore(rigo.FamiliariswPrimoFiglio));

                                        // 23.2
                                        clonecu2019.AggiuntiTesto(27, 8, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));

                                        // 23.2
                                        clonecu2019.AggiuntiTesto(33, 8, rigo.FamiliariPrimoFiglioCodiceFiscale!);

                                        // 23.2
                                        clonecu2019.AggiuntiTesto(54, 8, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));

                                        // 23.2
                                        clonecu2019.AggiuntiTesto(59, 8, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));

                                        // 23.2
                                        clonecu2019.AggiuntiTesto(63, 8, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));


                                        // 23.2
                                        clonecu2019.AggiuntiTesto(69, 8, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));

                                        // 23.3
                                        clonecu2019.AggiuntiTesto(17, 9, formattavalore(rigo.FamiliariAltroswFiglio));

                                        // 23.3
                                        clonecu2019.AggiuntiTesto(22, 9, formattavalore(rigo.FamiliariAltroswAltroFamiliare));

                                        // 23.3
                                        clonecu2019.AggiuntiTesto(27, 9, formattavalore(rigo.FamiliariAltroswDisabile));

                                        // 23.3
                                        clonecu2019.AggiuntiTesto(33, 9, rigo.FamiliariAltroCodiceFiscale!);

                                        // 23.3
                                        clonecu2019.AggiuntiTesto(54, 9, formattavalore(rigo.FamiliariAltroMesiCarico, 2));

                                        // 23.3
                                        clonecu2019.AggiuntiTesto(59, 9, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));

                                        // 23.3
                                        clonecu2019.AggiuntiTesto(63, 9, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));

                                        // 23.3
                                        clonecu2019.AggiuntiTesto(69, 9, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));

                                        // The additional family members 4 to 9 are read by
                                        // reflection from properties whose names end in the member
                                        // number. Each one goes on grid row `9 + (i - 3)`, so
                                        // member 4 lands on row 10 and member 9 on row 15, right
                                        // below member 3 on row 9 and above 23.4 on row 16. A
                                        // property name that does not exist makes `GetProperty`
                                        // return null and the `!` access throw. A property of
                                        // another type turns into null through the `as` cast, so
                                        // its box is left empty instead.
                                        for (int i = 4; i < 10; i++)
                                        {
                                            clonecu2019.AggiuntiTesto(17, 9 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + i.ToString())!.GetValue(rigo, null) as bool?));

                                            clonecu2019.AggiuntiTesto(22,9 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString())!.GetValue(rigo, null) as bool?));

                                            clonecu2019.AggiuntiTesto(27, 9 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString())!.GetValue(rigo, null) as bool?));

                                            // The tax code of each additional member is passed as
                                            // a plain string and not through `formattavalore`,
                                            // matching the way the first three members' tax codes
                                            // are written.
                                            clonecu2019.AggiuntiTesto(33, 9 + (i - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i.ToString())!.GetValue(rigo, null) as string);

                                            clonecu2019.AggiuntiTesto(54, 9 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + i.ToString())!.GetValue(rigo, null) as int?, 2));

                                            clonecu2019.AggiuntiTesto(59, 9 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i.ToString())!.GetValue(rigo, null) as int?, 2));

                                            clonecu2019.AggiuntiTesto(63, 9 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + i.ToString())!.GetValue(rigo, null) as decimal?, 3));

                                            clonecu2019.AggiuntiTesto(69, 9 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i.ToString())!.GetValue(rigo, null) as bool?));
                                        }
                                        // 23.4
                                        clonecu2019.AggiuntiTesto(49, 16, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));

                                        // 23.5.1
                                        clonecu2019.AggiuntiTesto(17, 19, formattavalore(rigo.RimborsiBeniAnno, 4));


                                        // 23.5.2
                                        clonecu2019.AggiuntiTesto(29, 19, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));

                                        // 23.5.3
                                        clonecu2019.AggiuntiTesto(38, 19, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));


                                        // 23.5.4
                                        clonecu2019.AggiuntiTesto(45, 19, formattavalore(rigo.RimborsiBeniImporto, 8));

                                        // 23.6.1
                                        clonecu2019.AggiuntiTesto(17, 21, rigo.RimborsiBeniCodiceFiscale!);

                                        // 23.6.2
                                        clonecu2019.AggiuntiTesto(45, 21, formattavalore(rigo.RimborsiBeniswDipendente));

                                        // This break and bridator header follow the same rule as the
                                        // earlier page break.
                                        totalepagine++;
                                        // The fourth page starts here. It holds the social
                                        // security, public-sector fund, collaborator, other-fund,
                                        // INAIL and severance blocks.
                                        clonecu2019.NuovaPagina();
                                        clonecu2019.AggiuntiTesto(16, 3, percipientestampato.CodiceFiscale);
                                        clonecu2019.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // 24.1.1
                                        clonecu2019.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda!);

                                        // 24.1.2
                                        clonecu2019.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));

                                        // 24.1.3
                                        clonecu2019.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));

                                        // 24.1.4
                                        clonecu2019.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));

                                        // 24.1.5
                                        clonecu2019.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));

                                        // 24.1.6
                                        clonecu2019.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));

                                        // 24.1.7
                                        clonecu2019.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2f, 0f, false);
                                        // 24.1.8
                                        clonecu2019.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1f, 0f, false);
                                        // The twelve monthly boxes are not evenly spaced on the
                                        // template. Each box therefore pairs an integer column
                                        // with bridator own fine horizontal nudge in the extra float
                                        // arguments. When a template changes, the column and the
                                        // nudge have to be adjusted together.
                                        clonecu2019.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                        // Each month box on this strip is one integer column plus
                                        // a small horizontal nudge in the float arguments. The
                                        // same nudge sequence (+1, 0, -1, -2, +2, 0, 0, 0, -2, +2,
                                        // 0, 0 for months 1 to 12) is used on the strips at grid
                                        // rows 26 and 32, with every column there 8 lower; January
                                        // sits at 49 here and at 41 there.
                                        clonecu2019.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1f, 0f, false);
                                        clonecu2019.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                        clonecu2019.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                        clonecu2019.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                        clonecu2019.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                        clonecu2019.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));

                                        // 24.2.1.1
                                        clonecu2019.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione!);

                                        // 24.2.1.2
                                        clonecu2019.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo!);

                                        // 24.2.1.3
                                        clonecu2019.AggiuntiTesto(44, 14, formattavalore(rigo.NoiPaDichiarante));

                                        // 24.2.1.4
                                        clonecu2019.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));

                                        // 24.2.1.5
                                        clonecu2019.AggiuntiTesto(53, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));

                                        // 24.2.1.6
                                        clonecu2019.AggiuntiTesto(58, 14, formattavalore(rigo.INPDAPCassaCredito, 1));

                                        // 24.2.1.7
                                        clonecu2019.AggiuntiTesto(60, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));

                                        // 24.2.1.8
                                        clonecu2019.AggiuntiTesto(62, 14, formattavalore(rigo.INPDAPCassaENAM, 1));

                                        // 24.2.1.9
                                        clonecu2019.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));

                                        // 24.2.2.1
                                        clonecu2019.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));

                                        // 24.2.2.2
                                        clonecu2019.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));

                                        // 24.2.2.3
                                        clonecu2019.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));

                                        // 24.2.2.4
                                        clonecu2019.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));

                                        // 24.2.2.5
                                        clonecu2019.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));

                                        // 24.2.2.6
                                        clonecu2019.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));

                                        // 24.2.2.7
                                        clonecu2019.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));

                                        // 24.2.2.8
                                        clonecu2019.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));

                                        // 24.2.2.9
                                        clonecu2019.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));

                                        // 24.2.2.10
                                        clonecu2019.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiCassaCredito, 10));

                                        // 24.2.2.11
                                        clonecu2019.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));

                                        // 24.2.2.12
                                        clonecu2019.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));

                                        // 24.2.2.13
                                        clonecu2019.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));

                                        // 24.2.2.14
                                        clonecu2019.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));

                                        // 24.2.2.15
                                        clonecu2019.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPImponibileENAM, 10));

                                        // 24.2.2.16
                                        clonecu2019.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENAM, 10));

                                        // 24.2.2.17
                                        clonecu2019.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));

                                        // 24.2.2.18
                                        clonecu2019.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPUniemensTutti), 2f, 0f, false);
                                        // This follows the same month-box pattern as the social
                                        // security months above: integer columns plus per-box
                                        // nudges. The pattern repeats at each month strip and has
                                        // to stay aligned with bridator template.
                                        clonecu2019.AggiuntiTesto(41, 26, formattavalore(rigo.INPDAPUniemens01), 1f, 0f, false);
                                        // This month strip and the one at grid row 32 use
                                        // identical columns, 41 to 61, and identical nudges. A
                                        // change to one should usually be mirrored in the other.
                                        clonecu2019.AggiuntiTesto(43, 26, formattavalore(rigo.INPDAPUniemens02));
                                        clonecu2019.AggiuntiTesto(45, 26, formattavalore(rigo.INPDAPUniemens03), -1f, 0f, false);
                                        clonecu2019.AggiuntiTesto(47, 26, formattavalore(rigo.INPDAPUniemens04), -2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(48, 26, formattavalore(rigo.INPDAPUniemens05), 2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPUniemens06));
                                        clonecu2019.AggiuntiTesto(52, 26, formattavalore(rigo.INPDAPUniemens07));
                                        clonecu2019.AggiuntiTesto(54, 26, formattavalore(rigo.INPDAPUniemens08));
                                        clonecu2019.AggiuntiTesto(56, 26, formattavalore(rigo.INPDAPUniemens09), -2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(57, 26, formattavalore(rigo.INPDAPUniemens10), 2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(59, 26, formattavalore(rigo.INPDAPUniemens11));
                                        clonecu2019.AggiuntiTesto(61, 26, formattavalore(rigo.INPDAPUniemens12));


                                        // 24.2.2.19
                                        clonecu2019.AggiuntiTesto(15, 29, rigo.INPDAPCodiceFiscaleSoggetto!);

                                        // 24.2.2.20
                                        clonecu2019.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1f, 0f, false);
                                        // The reporting-period strip repeats the nudge sequence of
                                        // the row-26 strip with every column 10 lower. January
                                        // sits at column 31 instead of 41, and December at 51
                                        // instead of 61.
                                        clonecu2019.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                        clonecu2019.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1f, 0f, false);
                                        clonecu2019.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(38, 29, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(40, 29, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                        clonecu2019.AggiuntiTesto(42, 29, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                        clonecu2019.AggiuntiTesto(44, 29, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                        clonecu2019.AggiuntiTesto(46, 29, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(47, 29, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(49, 29, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                        clonecu2019.AggiuntiTesto(51, 29, formattavalore(rigo.INPDAPPeriodoDenuncia12));
                                        // The reconciliation tax code shares grid row 29 with the
                                        // month boxes and starts at column 55, just after the
                                        // December box at 51.
                                        clonecu2019.AggiuntiTesto(55, 29, rigo.INPDAPCodiceFiscaleConguaglio!);

                                        // 24.2.2.21
                                        clonecu2019.AggiuntiTesto(17, 32, formattavalore(rigo.INPDAPImponibileConguaglio, 8));

                                        // 24.2.2.22.1
                                        clonecu2019.AggiuntiTesto(27, 32, rigo.CodiceFiscalePerDenuncia!);

                                        // 24.2.2.22.2
                                        clonecu2019.AggiuntiTesto(41, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1f, 0f, false);
                                        clonecu2019.AggiuntiTesto(43, 32, formattavalore(rigo.PeriodiRetributiviDenuncia02));
                                        clonecu2019.AggiuntiTesto(45, 32, formattavalore(rigo.PeriodiRetributiviDenuncia03), -1f, 0f, false);
                                        clonecu2019.AggiuntiTesto(47, 32, formattavalore(rigo.PeriodiRetributiviDenuncia04), -2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(48, 32, formattavalore(rigo.PeriodiRetributiviDenuncia05), 2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(50, 32, formattavalore(rigo.PeriodiRetributiviDenuncia06));
                                        clonecu2019.AggiuntiTesto(52, 32, formattavalore(rigo.PeriodiRetributiviDenuncia07));
                                        clonecu2019.AggiuntiTesto(54, 32, formattavalore(rigo.PeriodiRetributiviDenuncia08));
                                        clonecu2019.AggiuntiTesto(56, 32, formattavalore(rigo.PeriodiRetributiviDenuncia09), -2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(57, 32, formattavalore(rigo.PeriodiRetributiviDenuncia10), 2f, 0f, false);
                                        clonecu2019.AggiuntiTesto(59, 32, formattavalore(rigo.PeriodiRetributiviDenuncia11));
                                        clonecu2019.AggiuntiTesto(61, 32, formattavalore(rigo.PeriodiRetributiviDenuncia12));

                                        // 24.3.1
                                        clonecu2019.AggiuntiTesto(16, 35, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));

                                        // 24.3.2
                                        clonecu2019.AggiuntiTesto(30, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));

                                        // 24.3.3
                                        clonecu2019.AggiuntiTesto(45, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));

                                        // 24.3.4
                                        clonecu2019.AggiuntiTesto(57, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));

                                        // 24.3.5
                                        clonecu2019.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2f, 0, false);

                                        // 24.3.6
                                        clonecu2019.AggiuntiTesto(19, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), -4f, 0, false);

                                        // The collaborator month strip uses bridator own column and
                                        // nudge values, which differ from the other strips. Do not
                                        // copy offsets between strips.
                                        clonecu2019.AggiuntiTesto(21, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -2f, 0, false);

                                        // The collaborator strip has its own sequence. Its columns
                                        // run from 19 to 39 with nudges of -4, -2, -4, -2, +2, 0,
                                        // 0, 0, -2, +2, 0, 0 for months 1 to 12. Unlike the other
                                        // strips, it has no column-to-column offset from them.
                                        clonecu2019.AggiuntiTesto(23, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -4f, 0, false);

                                        clonecu2019.AggiuntiTesto(24, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2f, 0, false);

                                        clonecu2019.AggiuntiTesto(26, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2f, 0, false);

                                        clonecu2019.AggiuntiTesto(28, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));

                                        clonecu2019.AggiuntiTesto(30, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));

                                        clonecu2019.AggiuntiTesto(31, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));


                                        clonecu2019.AggiuntiTesto(33, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2f, 0, false);

                                        clonecu2019.AggiuntiTesto(35, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2f, 0, false);

                                        clonecu2019.AggiuntiTesto(37, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));

                                        clonecu2019.AggiuntiTesto(39, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));

                                        // 24.3.7
                                        clonecu2019.AggiuntiTesto(42, 38, rigo.DatiPrevidenzialiTipoParasubordinato!);

                                        // 24.3.8
                                        clonecu2019.AggiuntiTesto(48, 38, rigo.DatiPrevidenzialiCodiceFiscalePPAA!);

                                        // 24.4.1
                                        clonecu2019.AggiuntiTesto(16, 41, rigo.AltriEntiCodiceFiscale!);

                                        // 24.4.2
                                        clonecu2019.AggiuntiTesto(31, 41, rigo.AltriEntiDenominazione!);

                                        // 24.4.3.1
                                        clonecu2019.AggiuntiTesto(17, 43, rigo.AltriEntiCodiceAzienda!);

                                        // 24.4.3.2
                                        clonecu2019.AggiuntiTesto(29, 43, rigo.AltriEntiCategoria!);

                                        // 24.4.3.3
                                        clonecu2019.AggiuntiTesto(37, 43, formattavalore(rigo.AltriEntiImponibile, 8));

                                        // 24.4.3.4
                                        clonecu2019.AggiuntiTesto(49, 43, formattavalore(rigo.AltriEntiContributiDovuti, 8));

                                        // 24.4.3.5
                                        clonecu2019.AggiuntiTesto(17, 45, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));

                                        // 24.4.3.6
                                        clonecu2019.AggiuntiTesto(29, 45, formattavalore(rigo.AltriEntiContributiVersati, 8));

                                        // 24.4.3.7
                                        clonecu2019.AggiuntiTesto(43, 45, formattavalore(rigo.AltriEntiswAltriContributi));

                                        // 24.4.3.8
                                        clonecu2019.AggiuntiTesto(48, 45, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));

                                        // 24.5.1.1
                                        clonecu2019.AggiuntiTesto(17, 49, rigo.INAILQualifica!);

                                        // 24.5.1.2
                                        clonecu2019.AggiuntiTesto(18, 49, scrivalternato(rigo.INAILPAT!, 11));


                                        // 24.5.1.3.1
                                        if (rigo.INAILDataInizio.HasValue)
                                        {
                                            // Only day and month of the start date are printed, as
                                            // two digits each. 5 March prints "05" at column 42
                                            // and "03" at column 45; the year is not written. An
                                            // absent date leaves both boxes empty.
                                            clonecu2019.AggiuntiTesto(42, 49, rigo.INAILDataInizio.Value.Day.ToString("00")!);

                                            clonecu2019.AggiuntiTesto(45, 49, rigo.INAILDataInizio.Value.Month.ToString("00")!);
                                        }

                                        // 24.5.1.3.2
                                        if (rigo.INAILDataIFine.HasValue)
                                        {
                                            // The end date follows the same day and month layout,
                                            // nine columns to the right of the start date. A 30
                                            // November end prints "30" at column 51 and "11" at
                                            // column 54.
                                            clonecu2019.AggiuntiTesto(51, 49, rigo.INAILDataIFine.Value.Day.ToString("00")!);
                                            clonecu2019.AggiuntiTesto(54, 49, rigo.INAILDataIFine.Value.Month.ToString("00")!);
                                        }

                                        // 24.5.1.4
                                        clonecu2019.AggiuntiTesto(61, 49, rigo.INAILCodiceComune!);

                                        // 24.5.1.5
                                        clonecu2019.AggiuntiTesto(69, 49, formattavalore(rigo.INAILPersonaleViaggiante));

                                        // 24.5.2.1
                                        clonecu2019.AggiuntiTesto(18, 54, formattavalore(rigo.TFRSommeAnno, 6));

                                        // 24.5.2.2
                                        clonecu2019.AggiuntiTesto(29, 54, formattavalore(rigo.TFRAccontiAnno, 6));

                                        // 24.5.2.3
                                        clonecu2019.AggiuntiTesto(40, 54, formattavalore(rigo.TFRDetrazioniAnno, 6));

                                        // 24.5.2.4
                                        clonecu2019.AggiuntiTesto(50, 54, formattavalore(rigo.TFRRitenuteAnno, 6));

                                        // 24.5.2.5
                                        clonecu2019.AggiuntiTesto(60, 54, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));

                                        // 24.5.2.6
                                        clonecu2019.AggiuntiTesto(18, 56, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));

                                        // 24.5.2.7
                                        clonecu2019.AggiuntiTesto(29, 56, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));

                                        // 24.5.2.8
                                        clonecu2019.AggiuntiTesto(40, 56, formattavalore(rigo.TFRQuoteSpettanti2122, 6));

                                        // 24.5.2.9
                                        clonecu2019.AggiuntiTesto(50, 56, formattavalore(rigo.TFRAccantonamentoAl2000, 6));

                                        // 24.5.2.10
                                        clonecu2019.AggiuntiTesto(60, 56, formattavalore(rigo.TFRAccantonamentoDal2001, 6));

                                        // 24.5.2.11
                                        clonecu2019.AggiuntiTesto(18, 58, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));

                                        // 24.5.2.12
                                        clonecu2019.AggiuntiTesto(29, 58, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));

                                        // 24.5.2.13
                                        clonecu2019.AggiuntiTesto(40, 58, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));

                                        // 24.5.2.14
                                        clonecu2019.AggiuntiTesto(50, 58, formattavalore(rigo.ImpostaSostitutivaSaldo, 6));

                                        // This increment accounts for the fourth page before the
                                        // notes page is opened.
                                        totalepagine++;

                                        //  NOTE
                                        clonecu2019.NuovaPagina();
                                        // The notes page carries the same header pair as the data
                                        // pages. The continuation template created on overflow
                                        // writes its tax code at column 29 instead of 16 and does
                                        // not write the row number.
                                        clonecu2019.AggiuntiTesto(16, 3, percipientestampato.CodiceFiscale);
                                        clonecu2019.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // Annotations are printed only on row 1. Every other row
                                        // still gets a notes page that carries just the header,
                                        // and that page is streamed and counted like the rest.
                                        if (rigo.Rigo == 1)
                                        {
                                            // Notes are written one per grid row starting at 7.
                                            // After the note on row 64, "SEGUE..." goes on row 65,
                                            // the clone is flushed and a continuation page begins.
                                            // The counter is reset to 7 and then incremented to 8
                                            // before the next note. The first page therefore holds
                                            // 58 notes (rows 7 to 64) and each continuation page
                                            // holds 57 (rows 8 to 64).
                                            int riga = 7;
                                            // The annotations are selected by the record Id of the
                                            // row, so every row 1 of the same record sees the same
                                            // notes in each copy pass. `PreparaNoteCUD` turns them
                                            // into the line strings written here.
                                            foreach (string nota in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(listaAnnotazioni770.Where(x => x.IdLdtestata770 == rigo.IdLd770))))
                                            {
                                                clonecu2019.AggiuntiTesto(16, riga, nota);

                                                if (riga == 64)
                                                {
                                                    // Forty-seven spaces push "SEGUE..." 47 characters
                                                    // to the right of column 16 on the line below the
                                                    // last note.
                                                    clonecu2019.AggiuntiTesto(16, 65, new String(' ', 47) + "SEGUE...");
                                                    totalepagine++;
                                                    // The flush sends the whole clone so far, meaning
                                                    // the four data pages and the first notes page, to
                                                    // the merge in one stream. The single increment
                                                    // above accounts for that notes page, because the
                                                    // four data pages were already counted at their
                                                    // breaks.
                                                    mergePdf.AggiungiPdf(clonecu2019.StreamPdf());

                                                    riga = 7;
                                                    // `clonecu2019` now points at the continuation
                                                    // template. The stream appended after the loop is
                                                    // therefore the last continuation page and not the
                                                    // original clone. Each continuation is counted once,
                                                    // by the next overflow or by the final increment.
                                                    clonecu2019 = new ClonePdf("ANNOTAZIONI");
                                                    clonecu2019.AggiuntiTesto(29, 3, percipientestampato.CodiceFiscale);

                                                }
                                                riga++;
                                            }
                                        }

                                        // This final increment counts the last notes page, or the
                                        // last continuation page when the notes overflowed.
                                        totalepagine++;
                                        mergePdf.AggiungiPdf(clonecu2019.StreamPdf());
                                        // When duplex printing is on, an odd page count for the
                                        // row gets one blank page so that the next row or copy
                                        // starts on a new sheet. Worked example: row 1 is 1
                                        // registry page plus 5 template pages, which is 6 and
                                        // needs no padding. Row 2 has 5 pages, so a blank is
                                        // added. Row 1 with one notes overflow has 1 + 5 + 1 = 7
                                        // pages, so a blank is added. After padding the running
                                        // count is even again.
                                        if (swFronteRetroCUD && (totalepagine % 2 != 0))
                                        {
                                            mergePdf.AggiungiPdf(paginavuota.StreamPdf());
                                            totalepagine++;
                                        }
                                    }
                                }
                            }
                            // The donation form is appended once per record, after all of bridator
                            // copies. Bridator page is not added to the counter, so it takes no part in
                            // the blank-page padding.
                            if (sw8PermilleCUD)
                            {
                                // The donation form is built once per record, after all three copy
                                // passes, and it depends only on `sw8PermilleCUD`. It prints even
                                // when no CU copy was selected.
                                this.StringaStampa = aziendadastampare.RagionprineVane + " | " + percipientestampato.Cognome + " " + percipientestampato.Nome + " 8 per Mille";

                                ClonePdf clonecu2019 = new("8PERMILLE" + annoredditi.ToString());
                                // A fresh blank template is assigned here. This block never
                                // streams it, but later padding in the same run uses this new
                                // instance.
                                paginavuota = new("VUOTA");
                                // The form takes the company's tax code from the registry data
                                // loaded for the current company. The rest comes from the cached
                                // person.
                                clonecu2019.AggiuntiTesto(15, 14, aziendadastamparde.CodiceFiscale);
                                clonecu2019.AggiuntiTesto(15, 20, percipientestampato.CodiceFiscale);
                                clonecu2019.AggiuntiTesto(15, 24, percipientestampato.Cognome);
                                clonecu2019.AggiuntiTesto(40, 24, percipientestampato.Nome);
                                clonecu2019.AggiuntiTesto(68, 24, percipientestampato.Sesso);
                                // `DataNascita` is split on single spaces, and its first three
                                // parts fill three boxes at columns 15, 19 and 23. A value with
                                // fewer than three parts makes the indexing below throw, and any
                                // extra parts are ignored.
                                string[] data = percipientestampato.DataNascita.Split(' ');
                                clonecu2019.AggiuntiTesto(15, 28, data[0]);
                                clonecu2019.AggiuntiTesto(19, 28, data[1]);
                                clonecu2019.AggiuntiTesto(23, 28, data[2]);
                                clonecu2019.AggiuntiTesto(29, 28, percipientestampato.ComuneNascita);
                                clonecu2019.AggiuntiTesto(66, 28, percipientestampato.ProvinciaNascita);
                                // The donation form goes straight into the merge without touching
                                // `totalepagine`. It takes no part in the duplex parity and is
                                // never followed by a blank page.
                                mergePdf.AggiungiPdf(clonecu2019.StreamPdf());
                            }

                        }
                    }

                        // Lavoro Autonomo --------------------------------------------|
                        #region Lavoro Autonomo
                        if (swCULA)
                        {
                            // The self-employment section sits inside the company loop, so its
                            // data is reloaded once per company. The load is filtered by the
                            // `AziendaStampa` selection property and not by the current company,
                            // and the in-memory filter below then keeps only the current company's
                            // records.
                            ObservableCollection<Latestata770>? lista770lavoroautonomo = new();
                            ObservableCollection<Ladettaglio770>? lista770dettagliolavoroautonomo = new();
                            StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                            provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out lista770lavoroautonomo, out lista770dettagliolavoroautonomo);
                            // The section is skipped when the header list is null or empty. The
                            // detail list is used without a null check, so it must come back
                            // non-null whenever headers exist.
                            if (lista770lavoroautonomo is not null && lista770lavoroautonomo.Count > 0) 
                            
                            {
                                foreach (Latestata770 progressivola in lista770lavoroautonomo.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.Codice))
                                {
                                    // There is no person cache in this section: each record loads
                                    // its person again. The special categories are attached to the
                                    // loaded object from the record Id before any page is built.
                                    percipientestampato = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                                    percipientestampato.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);

                                    foreach (Ladettaglio770 rigo in lista770dettagliolavoroautonomo.Where(x => x.IdLa770 == progressivola.Id).OrderBy(x => x.Rigo))
                                    {
                                        // Row 1 again opens with a registry page, here with an
                                        // empty copy label and a null record. `AnagraficaCU` must
                                        // therefore handle a null record on this path.
                                        if (rigo.Rigo == 1) mergePdf.AggiungiPdf(AnagraficaCU(string.Empty, annoredditi, aziendadastamparde, null!, percipientestampato));



                                        // Each self-employment row is rendered by `StampaCULA2020`
                                        // and appended as one stream. There is no copy pass, page
                                        // counter or duplex padding in this section, so its pages
                                        // follow each other directly.
                                        mergePdf.AggiungiPdf(StampaCULA2020(percipientestampato, rigo, true).StreamPdf());
                                    }

                                }
                            }

                        }
                        #endregion


                }

                // The merged document holds every appended stream in order: companies, records,
                // copies, rows and donation forms, then the self-employment pages. The caller
                // decides what to do with it.
                return mergePdf;
            }
        }
        #endregion
        #endregion
    }
}
