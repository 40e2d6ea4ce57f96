/*
 * Builds the 2016 certificate print as one merged PDF. It picks and orders companies from the
 * current filters, loads all print data in one provider call, then walks each company and appends
 * pages to a single MergePdf. For each employee header there are up to three passes: originale,
 * copia and datore. Each pass writes every detail row onto a four-sided template at fixed column
 * and line positions, adding annotation overflow pages and, when duplex is on, blank padding. The
 * 8 per mille form and the self-employed certificates are appended from the same company loop.
 * StringaStampa gets progress text, and the nomefile and CUVuota fields are shared across the
 * steps.
 */
using System;
using System.Linq;
using Libreria;
using GestioneAnagrafica.Model;
using System.Collections.ObjectModel;
using DichiarazioniAnnuali.Model;
using LibreriaPaghe;
using Controlli;
using LibreriaPDF;
using GestioneAnagrafica.VVModel;
using GestioneAnagrafica.Provider;
using LibreriaWS;
using Newtonsoft.Json;
using LibreriaPDF.Wrappers;
using System.Windows;
namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Builds one merged PDF of 2016 certificates for the companies in ListaStampa: per worker
        /// an optional originale, copia and datore version, then the 8 per mille form, and after
        /// all workers of a company bridator self-employed certificates. Returns null only when a file
        /// name was passed in and no header rows were loaded; otherwise it returns the merge even
        /// if nothing was added to it.
        /// </summary>
        private MergePdf StampaCUSintetica2016(string nomefilePDF)
        {
            // Stampa dei CU 2016 
            if (!String.IsNullOrWhiteSpace(nomefilePDF))
                nomefile = nomefilePDF;
            // The year is fixed here. It builds the template names CUSINTETICA2016 and
            // 8PERMILLE2016 and is the year passed to AnagraficaCU and StampaCULA2016. Data
            // selection in the provider calls uses AnnoRedditi instead, so the two are independent
            // values.
            int Anno = 2016;
            // These empty collections only give the locals a starting value. GetDatiStampa
            // replaces them through its out parameters, because C# requires a method to assign
            // every out argument before it returns.
            ObservableCollection<Ldtestata770> Testate = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> Dettagli = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> Annotazioni = new ObservableCollection<Annotazioni770>();
            // Lista da stampare (scelta del filtro sull'azienda da stampare)
            ObservableCollection<Aziende> ListaStampa;
            // A null AziendaStampa keeps every company in ListaAziende. Otherwise only entries
            // whose Id equals it are kept, which gives an empty list when no company matches, and
            // then no company pages are produced.
            if (AziendaStampa != null)
            {
                ListaStampa = new ObservableCollection<Aziende>(from a in ListaAziende
                                                                where a.Id == AziendaStampa
                                                                select a);
            }
            else
                ListaStampa = new ObservableCollection<Aziende>(ListaAziende);
            // Code "C" sorts by Codice and any other code sorts by Descrizione. This order is the
            // order in which each company's pages appear in the merged file. OrdineStampaAziende
            // must be set, since reading Codice on null throws.
            if (OrdineStampaAziende.Codice == "C")
                ListaStampa = new ObservableCollection<Aziende>(from a in ListaStampa
                                                                orderby a.Codice
                                                                select a);
            else
                ListaStampa = new ObservableCollection<Aziende>(from a in ListaStampa
                                                                orderby a.Descrizione
                                                                select a);

            // Progress text shown before the single data load.
            StringaStampa = "Caricamento dati...";
            // One call loads headers, detail rows and annotations for the company, activity and
            // employee filters and AnnoRedditi. The loops below only filter these collections in
            // memory, by company Id, header ID and row number, so there is no further
            // GetDatiStampa call per company or worker.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out Testate, out Dettagli, out Annotazioni);
            // verifico se ci sono dati da stampare: per le stampe singole interrompo
            if (Testate.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF))
                return null;
            // nomefile is the field set at the top when a non-blank name is passed. With a blank
            // argument the merge uses whatever value the field already holds from earlier use.
            MergePdf totale = new MergePdf(nomefile);
            // Blank template appended after a certificate with an odd page count when
            // swFronteRetroCUD is set. The same instance is streamed again each time padding is
            // needed.
            ClonePdf CUVuota = new ClonePdf("VUOTA");

            // Ciclo sulle aziende, per ogni azienda lista dei dipendenti da stampare
            foreach (var aziendadastampare in ListaStampa)
            {
                // Employer data is read once per company and reused on every certificate and on
                // the 8 per mille form of bridator workers.
                AziendaStampa azienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, AnnoRedditi);

                // percipiente and anagrafica are reset for each company, so the worker cache below
                // starts empty for every company. No worker data from the previous company is
                // reused.
                PercipienteStampa percipiente = new PercipienteStampa();
                int anagrafica = 0;
                // Workers are walked when at least one employee certificate copy is requested
                // together with swCULD, or when the 8 per mille form is requested on bridator own.
                if ((swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)) || sw8PermilleCUD)
                {
                    // Headers of the current company are sorted by surname and name joined with no
                    // separator. A worker Rossi with name Anna sorts under the string RossiAnna.
                    // Only headers whose IdAzienda matches the current company are visited.
                    foreach (Ldtestata770 progressivo in from p in Testate where p.IdAzienda == aziendadastampare.Id orderby p.Cognome + p.Nome ascending select p)
                    {
                        // pagine counts the pages of the certificate just built and is reset for
                        // each header. Each printed detail row sets it again below, before the
                        // duplex check reads it.
                        int pagine = 0;
                        // Personal data is fetched only when IdAnagrafica differs from the
                        // previous header's value, so consecutive headers of the same worker share
                        // one lookup. Because anagrafica starts at 0, a first header with
                        // IdAnagrafica 0 would keep the empty PercipienteStampa created above.
                        if (progressivo.IdAnagrafica != anagrafica)
                        {
                            anagrafica = progressivo.IdAnagrafica;
                            percipiente = provider.GetDatiAnagraficiPercipiente(anagrafica, AnnoRedditi);
                        }
                        // Three passes over the same detail rows: 0 is the originale, 1 the copia
                        // and 2 the datore copy. The output is grouped by copy. All rows of the
                        // header come out for the originale, then all again for the copia, then
                        // for the datore copy.
                        for (int pagina = 0; pagina < 3; pagina++)
                        {
                            // totale CU
                            foreach (Lddettaglio770 rigo in from r in Dettagli where r.IdTestata == progressivo.ID orderby r.Rigo ascending select r)
                            {
                                // stampa starts false, so a pass whose switch is off adds nothing
                                // for this row. The switch is tested per row, although its result
                                // depends only on the pass.
                                string stringa = string.Empty;
                                bool stampa = false;
                                // Inside the walk, only the three copy switches decide what is
                                // printed. swCULD is checked only in the outer condition, so when
                                // the walk happens because of sw8PermilleCUD alone, any copy
                                // switch that is set still prints its pages.
                                switch (pagina)
                                {
                                    case 0:
                                        if (swOriginaleCUD)
                                        {
                                            stampa = true;
                                            // The originale label and the datore label are both 29
                                            // characters long, and the copia label is padded with
                                            // leading spaces. The chosen label goes to
                                            // AnagraficaCU and to the progress text.
                                            stringa = "  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        break;
                                    case 1:
                                        if (swCopiaCUD)
                                        {
                                            stringa = "                        COPIA";
                                            stampa = true;
                                        }
                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD)
                                        {
                                            stringa = "COPIA PER IL DATORE DI LAVORO";
                                            stampa = true;
                                        }
                                        break;
                                }
                                if (stampa)
                                {
                                    // Progress text names the company, through its RagionprineVane
                                    // property, the worker and the copy label including its
                                    // padding spaces.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + percipiente.Cognome + " " + percipiente.Nome + " " + stringa;


                                    // The AnagraficaCU page is added once per header and pass,
                                    // just before row 1's four sides. A header whose rows include
                                    // no row numbered 1 gets no such page in that pass.
                                    if (rigo.Rigo == 1)
                                        totale.AggiungiPdf(AnagraficaCU(stringa, Anno, azienda, progressivo, percipiente));

                                    // Each detail row gets bridator own fresh template copy; the first
                                    // side is filled with fixed column and line positions of the
                                    // form.
                                    ClonePdf clone = new ClonePdf("CUSINTETICA" + Anno.ToString());
                                    // SpostamentoX is set to 4 on this clone before any text is
                                    // added. The ANNOTAZIONI clone created for overflow pages
                                    // further down does not set it.
                                    clone.SpostamentoX = 4;
                                    clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // Arguments are column, then form line. Fields that sit side
                                    // by side on the form share a form line. The second argument
                                    // to formattavalore varies by field: 10 for these income
                                    // amounts, 3 for the day counts and 8 for most tax amounts.
                                    clone.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                    clone.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                    clone.AggiuntiTesto(47, 9, formattavalore(rigo.RedditiPensione, 10));
                                    clone.AggiuntiTesto(62, 9, formattavalore(rigo.RedditiAssimilati, 10));
                                    clone.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));
                                    clone.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                    clone.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));
                                    // Start and end dates are written only when present, as
                                    // two-digit day, two-digit month and four-digit year separated
                                    // by spaces. A null date leaves its box empty instead of
                                    // throwing on Value.
                                    if (rigo.DataInizioRapportoLavoro != null) clone.AggiuntiTesto(42, 13, rigo.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (rigo.DataFineRapportoLavoro != null) clone.AggiuntiTesto(53, 13, rigo.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // swInForza3112 uses the one-argument formattavalore overload.
                                    // swPeriodiParticolari is written as it stands, without
                                    // formatting.
                                    clone.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                    clone.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);
                                    clone.AggiuntiTesto(18, 16, formattavalore(rigo.RitenuteIrpef, 8));
                                    clone.AggiuntiTesto(28, 16, formattavalore(rigo.AddizionaleRegionale, 8));
                                    clone.AggiuntiTesto(40, 16, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                    clone.AggiuntiTesto(50, 16, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                    clone.AggiuntiTesto(60, 16, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    clone.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                    clone.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                    clone.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));
                                    clone.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));

                                    clone.AggiuntiTesto(18, 22, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                    clone.AggiuntiTesto(28, 22, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                    clone.AggiuntiTesto(40, 22, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                    clone.AggiuntiTesto(50, 22, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));

                                    clone.AggiuntiTesto(18, 24, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                    clone.AggiuntiTesto(28, 24, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                    clone.AggiuntiTesto(40, 24, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                    clone.AggiuntiTesto(50, 24, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                    clone.AggiuntiTesto(60, 24, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                                    clone.AggiuntiTesto(18, 26, formattavalore(rigo.AccontiSospesi, 8));
                                    clone.AggiuntiTesto(28, 26, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                    clone.AggiuntiTesto(40, 26, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));

                                    // Spouse counterparts of the three blocks above, placed three
                                    // form lines lower at the same columns.
                                    clone.AggiuntiTesto(18, 29, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    clone.AggiuntiTesto(28, 29, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                    clone.AggiuntiTesto(40, 29, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    clone.AggiuntiTesto(50, 29, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                                    clone.AggiuntiTesto(18, 31, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                    clone.AggiuntiTesto(28, 31, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                    clone.AggiuntiTesto(40, 31, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    clone.AggiuntiTesto(50, 31, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    clone.AggiuntiTesto(60, 31, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    clone.AggiuntiTesto(18, 33, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                    clone.AggiuntiTesto(28, 33, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    clone.AggiuntiTesto(40, 33, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));

                                    clone.AggiuntiTesto(18, 35, formattavalore(rigo.CodiceOnere1, 1));
                                    clone.AggiuntiTesto(21, 35, formattavalore(rigo.ImportoOnere1, 8));
                                    clone.AggiuntiTesto(32, 35, formattavalore(rigo.CodiceOnere2, 1));
                                    clone.AggiuntiTesto(36, 35, formattavalore(rigo.ImportoOnere2, 8));
                                    clone.AggiuntiTesto(47, 35, formattavalore(rigo.CodiceOnere3, 1));
                                    clone.AggiuntiTesto(51, 35, formattavalore(rigo.ImportoOnere3, 8));
                                    clone.AggiuntiTesto(18, 37, formattavalore(rigo.CodiceOnere4, 1));
                                    clone.AggiuntiTesto(21, 37, formattavalore(rigo.ImportoOnere4, 8));
                                    clone.AggiuntiTesto(32, 37, formattavalore(rigo.CodiceOnere5, 1));
                                    clone.AggiuntiTesto(36, 37, formattavalore(rigo.ImportoOnere5, 8));
                                    clone.AggiuntiTesto(47, 37, formattavalore(rigo.CodiceOnere6, 1));
                                    clone.AggiuntiTesto(51, 37, formattavalore(rigo.ImportoOnere6, 8));

                                    clone.AggiuntiTesto(18, 39, formattavalore(rigo.ImpostaLorda, 8));
                                    clone.AggiuntiTesto(31, 39, formattavalore(rigo.DetrazioniFamiliari, 8));
                                    clone.AggiuntiTesto(45, 39, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));
                                    clone.AggiuntiTesto(18, 41, formattavalore(rigo.CreditoFamiglieNumerose, 8));
                                    clone.AggiuntiTesto(31, 41, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    clone.AggiuntiTesto(45, 41, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));
                                    clone.AggiuntiTesto(59, 41, formattavalore(rigo.DetrazioniLavoroDipendente, 8));
                                    clone.AggiuntiTesto(18, 43, formattavalore(rigo.DetrazioniOneri, 8));
                                    clone.AggiuntiTesto(31, 43, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                    clone.AggiuntiTesto(45, 43, formattavalore(rigo.CreditoPerCanoni, 8));
                                    clone.AggiuntiTesto(18, 45, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));
                                    clone.AggiuntiTesto(31, 45, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                    clone.AggiuntiTesto(45, 45, formattavalore(rigo.TotaleDetrazioni, 8));
                                    clone.AggiuntiTesto(59, 45, formattavalore(rigo.CreditoImpostaEstero, 8));
                                    // CodiceEstero is written as it stands, while the foreign
                                    // year, income and tax beside it go through formattavalore.
                                    clone.AggiuntiTesto(18, 47, rigo.CodiceEstero);
                                    clone.AggiuntiTesto(31, 47, formattavalore(rigo.AnnoRedditoEstero, 8));
                                    clone.AggiuntiTesto(45, 47, formattavalore(rigo.RedditoEstero, 8));
                                    clone.AggiuntiTesto(59, 47, formattavalore(rigo.ImpostaEstero, 8));
                                    clone.AggiuntiTesto(19, 50, formattavalore(rigo.CodiceBonus, 1));
                                    clone.AggiuntiTesto(28, 50, formattavalore(rigo.BonusErogato, 8));
                                    clone.AggiuntiTesto(46, 50, formattavalore(rigo.BonusNonErogato, 8));
                                    // Supplementary pension data. The enrolment date at column 61
                                    // uses the one-argument formattavalore overload.
                                    clone.AggiuntiTesto(19, 53, formattavalore(rigo.PrevidenzaComplementare, 1));
                                    clone.AggiuntiTesto(25, 53, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                    clone.AggiuntiTesto(37, 53, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    clone.AggiuntiTesto(49, 53, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                    clone.AggiuntiTesto(61, 53, formattavalore(rigo.DataIscrizioneFondo));
                                    clone.AggiuntiTesto(18, 57, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));
                                    clone.AggiuntiTesto(30, 57, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                    clone.AggiuntiTesto(43, 57, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    clone.AggiuntiTesto(57, 57, formattavalore(rigo.Differenziale, 8));
                                    clone.AggiuntiTesto(68, 57, formattavalore(rigo.AnniResidui, 4));
                                    clone.AggiuntiTesto(18, 60, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                    clone.AggiuntiTesto(30, 60, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                    clone.AggiuntiTesto(43, 60, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                    clone.AggiuntiTesto(18, 63, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                    clone.AggiuntiTesto(30, 63, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                    clone.AggiuntiTesto(34, 63, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                    clone.AggiuntiTesto(44, 63, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                    clone.AggiuntiTesto(48, 63, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                    clone.AggiuntiTesto(58, 63, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                    clone.AggiuntiTesto(63, 63, formattavalore(rigo.ImportoOnereDeducibile3, 8));
                                    // Last block of the first side. AssicurazioniSanitarie uses
                                    // the one-argument formattavalore overload.
                                    clone.AggiuntiTesto(18, 65, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                    clone.AggiuntiTesto(30, 65, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                    clone.AggiuntiTesto(43, 65, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                    clone.AggiuntiTesto(54, 65, formattavalore(rigo.AssicurazioniSanitarie));

                                    // lato2
                                    clone.NuovaPagina();
                                    // Second side: the same fiscal code and row number header as
                                    // the first side.
                                    clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    clone.AggiuntiTesto(16, 7, formattavalore(rigo.ContributoSolidarieta, 6));
                                    clone.AggiuntiTesto(25, 7, formattavalore(rigo.ContributoSolidarietaSospeso, 6));
                                    clone.AggiuntiTesto(35, 7, formattavalore(rigo.ContrTrattPensRedditoNetto, 6));
                                    clone.AggiuntiTesto(44, 7, formattavalore(rigo.ContrTrattPensTrattenuto, 6));
                                    clone.AggiuntiTesto(54, 7, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                    clone.AggiuntiTesto(63, 7, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                    clone.AggiuntiTesto(16, 10, formattavalore(rigo.CampioneLavoroDipendente, 6));
                                    clone.AggiuntiTesto(25, 10, formattavalore(rigo.CampioneLavoroDipendenteTD, 6));
                                    clone.AggiuntiTesto(34, 10, formattavalore(rigo.CampionePensione, 6));
                                    // Exempt income is two code and amount pairs. The codes are
                                    // written as they stand and the amounts are formatted.
                                    clone.AggiuntiTesto(47, 10, rigo.RedditiEsentiCodice);
                                    clone.AggiuntiTesto(49, 10, formattavalore(rigo.RedditiEsenti, 6));
                                    clone.AggiuntiTesto(57, 10, rigo.RedditiEsentiCodice2);
                                    clone.AggiuntiTesto(61, 10, formattavalore(rigo.RedditiEsenti2, 6));
                                    clone.AggiuntiTesto(17, 13, formattavalore(rigo.IrpefPost2802AnnoPrec, 8));
                                    clone.AggiuntiTesto(30, 13, formattavalore(rigo.IrpefDaVersare, 6));
                                    clone.AggiuntiTesto(46, 13, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                    clone.AggiuntiTesto(54, 13, rigo.CasiParticolari);
                                    clone.AggiuntiTesto(61, 13, formattavalore(rigo.AltriDatiQuotaTFR, 6));
                                    clone.AggiuntiTesto(17, 16, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                    clone.AggiuntiTesto(32, 16, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                    clone.AggiuntiTesto(48, 16, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                    clone.AggiuntiTesto(17, 19, formattavalore(rigo.LSUQuotaEsente, 8));
                                    clone.AggiuntiTesto(31, 19, formattavalore(rigo.LSUQuotaImponibile, 8));
                                    clone.AggiuntiTesto(45, 19, formattavalore(rigo.LSURitenuteIrpef, 8));
                                    clone.AggiuntiTesto(59, 19, formattavalore(rigo.LSUAddizionaleRegionale, 8));
                                    clone.AggiuntiTesto(17, 21, formattavalore(rigo.LSUIrpefSospesa, 8));
                                    clone.AggiuntiTesto(31, 21, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));

                                    clone.AggiuntiTesto(18, 26, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));
                                    clone.AggiuntiTesto(32, 26, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));
                                    clone.AggiuntiTesto(46, 26, formattavalore(rigo.TassSeparataRitenute, 6));
                                    clone.AggiuntiTesto(60, 26, formattavalore(rigo.TassSeparataRitenuteSospese, 6));
                                    clone.AggiuntiTesto(17, 30, formattavalore(rigo.RedditoCompresoPunto1, 6));
                                    clone.AggiuntiTesto(29, 30, formattavalore(rigo.RedditoCompresoPunto2, 6));
                                    clone.AggiuntiTesto(40, 30, formattavalore(rigo.RedditoCompresoPunto3, 6));
                                    clone.AggiuntiTesto(51, 30, formattavalore(rigo.RedditoCompresoPunto4, 6));
                                    clone.AggiuntiTesto(62, 30, formattavalore(rigo.RedditoCompresoPunto5, 6));
                                    // Other fiscal code, written without formatting.
                                    clone.AggiuntiTesto(18, 32, rigo.CodiceFiscaleAltro);
                                    clone.AggiuntiTesto(17, 35, formattavalore(rigo.RedditoConguagliato, 6));
                                    clone.AggiuntiTesto(29, 35, formattavalore(rigo.RedditoConguagliato2, 6));
                                    clone.AggiuntiTesto(40, 35, formattavalore(rigo.RedditoConguagliato3, 6));
                                    clone.AggiuntiTesto(51, 35, formattavalore(rigo.RedditoConguagliato4, 6));
                                    clone.AggiuntiTesto(62, 35, formattavalore(rigo.RedditoConguagliato5, 6));
                                    clone.AggiuntiTesto(18, 37, formattavalore(rigo.RitenuteAltro, 6));
                                    clone.AggiuntiTesto(32, 37, formattavalore(rigo.AddizionaleRegionaleAltro, 6));
                                    clone.AggiuntiTesto(46, 37, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));
                                    clone.AggiuntiTesto(60, 37, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));
                                    clone.AggiuntiTesto(18, 40, formattavalore(rigo.LSUQuotaEsenteAltro, 6));
                                    clone.AggiuntiTesto(32, 40, formattavalore(rigo.LSUQuotaImponibileAltro, 6));
                                    clone.AggiuntiTesto(46, 40, formattavalore(rigo.LSURitenuteIrpefAltro, 6));
                                    clone.AggiuntiTesto(60, 40, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));

                                    clone.AggiuntiTesto(17, 43, formattavalore(rigo.FamiliariswConiuge));
                                    clone.AggiuntiTesto(33, 43, rigo.FamiliariConiugeCodiceFiscale);
                                    clone.AggiuntiTesto(54, 43, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));

                                    // First child row. The columns 17, 27, 33, 54, 59, 63 and 69
                                    // are shared with the other-member rows, so all member data
                                    // lines up in columns.
                                    clone.AggiuntiTesto(17, 44, formattavalore(rigo.FamiliariswPrimoFiglio));
                                    clone.AggiuntiTesto(27, 44, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                    clone.AggiuntiTesto(33, 44, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                    clone.AggiuntiTesto(54, 44, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                    clone.AggiuntiTesto(59, 44, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));
                                    clone.AggiuntiTesto(63, 44, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                    clone.AggiuntiTesto(69, 44, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));

                                    // The unsuffixed other member uses the same columns as the
                                    // reflected members, with column 22 marking a non-child
                                    // relative.
                                    clone.AggiuntiTesto(17, 45, formattavalore(rigo.FamiliariAltroswFiglio));
                                    clone.AggiuntiTesto(22, 45, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                    clone.AggiuntiTesto(27, 45, formattavalore(rigo.FamiliariAltroswDisabile));
                                    clone.AggiuntiTesto(33, 45, rigo.FamiliariAltroCodiceFiscale);
                                    clone.AggiuntiTesto(54, 45, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                    clone.AggiuntiTesto(59, 45, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));
                                    clone.AggiuntiTesto(63, 45, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                    clone.AggiuntiTesto(69, 45, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));

                                    // Family members 4 to 9 are read by reflection from properties
                                    // named with the index suffix, each on bridator own line: member 4
                                    // goes to line 46 and member 9 to line 51, just under the
                                    // unsuffixed member on line 45. Renaming any of these
                                    // properties makes GetProperty return null and the call fails
                                    // at run time.
                                    for (int c = 4; c < 10; c++)
                                    {
                                        clone.AggiuntiTesto(17, 45 + (c - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + c.ToString()).GetValue(rigo, null) as Nullable<bool>));
                                        clone.AggiuntiTesto(22, 45 + (c - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + c.ToString()).GetValue(rigo, null) as Nullable<bool>));
                                        clone.AggiuntiTesto(27, 45 + (c - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + c.ToString()).GetValue(rigo, null) as Nullable<bool>));
                                        // The fiscal code is passed straight to AggiuntiTesto
                                        // after the as String cast, without formattavalore.
                                        clone.AggiuntiTesto(33, 45 + (c - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + c.ToString()).GetValue(rigo, null) as String);
                                        clone.AggiuntiTesto(54, 45 + (c - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + c.ToString()).GetValue(rigo, null) as Nullable<int>, 2));
                                        clone.AggiuntiTesto(59, 45 + (c - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswMinore3Anni" + c.ToString()).GetValue(rigo, null) as Nullable<int>, 2));
                                        clone.AggiuntiTesto(63, 45 + (c - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + c.ToString()).GetValue(rigo, null) as Nullable<Decimal>, 3));
                                        clone.AggiuntiTesto(69, 45 + (c - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + c.ToString()).GetValue(rigo, null) as Nullable<bool>));
                                    }
                                    clone.AggiuntiTesto(49, 52, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));
                                    clone.AggiuntiTesto(19, 56, formattavalore(rigo.TFRSommeAnno, 6));
                                    clone.AggiuntiTesto(30, 56, formattavalore(rigo.TFRAccontiAnno, 6));
                                    clone.AggiuntiTesto(41, 56, formattavalore(rigo.TFRDetrazioniAnno, 6));
                                    clone.AggiuntiTesto(52, 56, formattavalore(rigo.TFRRitenuteAnno, 6));
                                    clone.AggiuntiTesto(63, 56, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));
                                    clone.AggiuntiTesto(19, 58, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));
                                    clone.AggiuntiTesto(30, 58, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));
                                    clone.AggiuntiTesto(41, 58, formattavalore(rigo.TFRQuoteSpettanti2122, 6));
                                    clone.AggiuntiTesto(52, 58, formattavalore(rigo.TFRAccantonamentoAl2000, 6));
                                    clone.AggiuntiTesto(63, 58, formattavalore(rigo.TFRAccantonamentoDal2001, 6));
                                    clone.AggiuntiTesto(19, 60, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));
                                    clone.AggiuntiTesto(30, 60, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));
                                    clone.AggiuntiTesto(41, 60, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));

                                    // lato3
                                    clone.NuovaPagina();
                                    // Third side: the same fiscal code and row number header
                                    // again.
                                    clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    // SX
                                    clone.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                    clone.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                    clone.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                    clone.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    clone.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                    clone.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));
                                    clone.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2);
                                    clone.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1);
                                    clone.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                    clone.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1);
                                    clone.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2);
                                    clone.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2);
                                    clone.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                    clone.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                    clone.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                    clone.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2);
                                    clone.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2);
                                    clone.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                    clone.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));

                                    clone.AggiuntiTesto(16, 12, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                    clone.AggiuntiTesto(30, 12, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    clone.AggiuntiTesto(45, 12, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                    clone.AggiuntiTesto(57, 12, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                    clone.AggiuntiTesto(46, 15, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2);
                                    clone.AggiuntiTesto(49, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), 1);
                                    clone.AggiuntiTesto(51, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02));
                                    clone.AggiuntiTesto(53, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -1);
                                    clone.AggiuntiTesto(55, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2);
                                    clone.AggiuntiTesto(56, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2);
                                    clone.AggiuntiTesto(58, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                    clone.AggiuntiTesto(60, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                    clone.AggiuntiTesto(62, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                    clone.AggiuntiTesto(64, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2);
                                    clone.AggiuntiTesto(65, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2);
                                    clone.AggiuntiTesto(67, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                    clone.AggiuntiTesto(69, 15, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                    clone.AggiuntiTesto(16, 18, rigo.INPDAPCodiceFiscaleAmministrazione);
                                    clone.AggiuntiTesto(32, 18, rigo.INPDAPCodiceIdentificativo);
                                    clone.AggiuntiTesto(44, 18, rigo.INPDAPCodiceIdentificativoMEF);
                                    clone.AggiuntiTesto(52, 18, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                    clone.AggiuntiTesto(53, 18, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                    clone.AggiuntiTesto(59, 18, formattavalore(rigo.INPDAPCassaCredito, 1));
                                    clone.AggiuntiTesto(61, 18, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                    clone.AggiuntiTesto(66, 18, formattavalore(rigo.INPDAPAnnoRiferimento, 4));
                                    clone.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                    clone.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                    clone.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                    clone.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPContributiTFS, 10));
                                    clone.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                    clone.AggiuntiTesto(16, 22, formattavalore(rigo.INPDAPContributiTFR, 10));
                                    clone.AggiuntiTesto(27, 22, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                    clone.AggiuntiTesto(38, 22, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                    clone.AggiuntiTesto(50, 22, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                    clone.AggiuntiTesto(60, 22, formattavalore(rigo.INPDAPContributiENPDEP, 10));

                                    clone.AggiuntiTesto(46, 25, formattavalore(rigo.INPDAPUniemensTutti), 2);
                                    clone.AggiuntiTesto(49, 25, formattavalore(rigo.INPDAPUniemens01), 1);
                                    clone.AggiuntiTesto(51, 25, formattavalore(rigo.INPDAPUniemens02));
                                    clone.AggiuntiTesto(53, 25, formattavalore(rigo.INPDAPUniemens03), -1);
                                    clone.AggiuntiTesto(55, 25, formattavalore(rigo.INPDAPUniemens04), -2);
                                    clone.AggiuntiTesto(56, 25, formattavalore(rigo.INPDAPUniemens05), 2);
                                    clone.AggiuntiTesto(58, 25, formattavalore(rigo.INPDAPUniemens06));
                                    clone.AggiuntiTesto(60, 25, formattavalore(rigo.INPDAPUniemens07));
                                    clone.AggiuntiTesto(62, 25, formattavalore(rigo.INPDAPUniemens08));
                                    clone.AggiuntiTesto(64, 25, formattavalore(rigo.INPDAPUniemens09), -2);
                                    clone.AggiuntiTesto(65, 25, formattavalore(rigo.INPDAPUniemens10), 2);
                                    clone.AggiuntiTesto(67, 25, formattavalore(rigo.INPDAPUniemens11));
                                    clone.AggiuntiTesto(69, 25, formattavalore(rigo.INPDAPUniemens12));
                                    // DX
                                    clone.AggiuntiTesto(17, 27, rigo.AltriEntiCodiceFiscale);
                                    clone.AggiuntiTesto(35, 27, rigo.AltriEntiDenominazione);
                                    clone.AggiuntiTesto(17, 29, rigo.AltriEntiEnte);
                                    clone.AggiuntiTesto(23, 29, rigo.AltriEntiCodiceAzienda);
                                    clone.AggiuntiTesto(35, 29, rigo.AltriEntiCategoria);
                                    clone.AggiuntiTesto(42, 29, formattavalore(rigo.AltriEntiImponibile, 8));
                                    clone.AggiuntiTesto(56, 29, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                    clone.AggiuntiTesto(17, 31, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                    clone.AggiuntiTesto(29, 31, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                    clone.AggiuntiTesto(43, 31, formattavalore(rigo.AltriEntiswAltriContributi));
                                    clone.AggiuntiTesto(48, 31, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));

                                    // INAIL qualification at column 17, then the PAT value
                                    // prepared by scrivalternato with argument 11 from column 18.
                                    clone.AggiuntiTesto(17, 34, rigo.INAILQualifica);
                                    clone.AggiuntiTesto(18, 34, scrivalternato(rigo.INAILPAT, 11));
                                    // Only the day and the month of each INAIL date are printed,
                                    // each padded to two digits by the "00" format, so day 5
                                    // becomes "05". A null date skips both boxes and the year is
                                    // never printed.
                                    if (rigo.INAILDataInizio != null)
                                    {
                                        clone.AggiuntiTesto(42, 34, rigo.INAILDataInizio.Value.Day.ToString("00"));
                                        clone.AggiuntiTesto(45, 34, rigo.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (rigo.INAILDataIFine != null)
                                    {
                                        clone.AggiuntiTesto(51, 34, rigo.INAILDataIFine.Value.Day.ToString("00"));
                                        clone.AggiuntiTesto(54, 34, rigo.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    // Municipality code written as it stands, and the
                                    // travelling-staff flag through the one-argument overload.
                                    clone.AggiuntiTesto(61, 34, rigo.INAILCodiceComune);
                                    clone.AggiuntiTesto(69, 34, formattavalore(rigo.INAILPersonaleViaggiante));

                                    // annotazioni CU in caso di eventi
                                    clone.NuovaPagina();
                                    // Fourth side, used for annotations: the same fiscal code and
                                    // row number header.
                                    clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    // pagine counts the sheets appended for this row. Row 1 adds
                                    // the AnagraficaCU page plus four sides, giving 5, and any
                                    // other row adds only the four sides, giving 4. Each
                                    // annotation overflow page below adds one more.
                                    if (rigo.Rigo == 1)
                                        pagine = 5;
                                    else
                                        pagine = 4;
                                    // Annotations are printed only with row 1, on its fourth side.
                                    // Later rows leave their fourth side with just the header.
                                    if (rigo.Rigo == 1)
                                    {
                                        int riga = 7;
                                        foreach (string annotazione in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(from a in Annotazioni where a.IdTestata == progressivo.ID select a)))
                                        {
                                            clone.AggiuntiTesto(16, riga, annotazione);
                                            if (riga == 64)
                                            {
                                                clone.AggiuntiTesto(16, 65, new string(' ', 47) + "SEGUE...");
                                                // The current clone is appended before it is
                                                // replaced. The first time, that is the whole
                                                // four-sided certificate, so the overflow pages
                                                // follow it in order.
                                                totale.AggiungiPdf(clone.StreamPdf());
                                                pagine++;
                                                riga = 7;

                                                clone = new ClonePdf("ANNOTAZIONI");
                                                clone.AggiuntiTesto(29, 3, percipiente.CodiceFiscale);
                                            }
                                            riga++;
                                        }
                                    }


                                    // Appends whatever clone is current: the four-sided
                                    // certificate when there was no overflow, otherwise the last
                                    // annotation page.
                                    totale.AggiungiPdf(clone.StreamPdf());
                                    // Row 1 with no overflow gives 5 pages, which is odd, so a
                                    // blank page is added. With one overflow page it gives 6 and
                                    // nothing is added. Any other row gives 4 and nothing is
                                    // added.
                                    if (swFronteRetroCUD && (pagine % 2) != 0)
                                        totale.AggiungiPdf(CUVuota.StreamPdf());
                                }
                            }


                            // Runs once for each of the three passes, after that pass's rows,
                            // whether or not any copy switch is set. It does not touch pagine or
                            // the duplex padding.
                            if (sw8PermilleCUD)
                            {
                                StringaStampa = aziendadastampare.RagionprineVane + " | " + percipiente.Cognome + " " + percipiente.Nome + " 8 per Mille";

                                ClonePdf clone = new ClonePdf("8PERMILLE" + Anno.ToString());
                                CUVuota = new ClonePdf("VUOTA");
                                clone.AggiuntiTesto(15, 14, azienda.CodiceFiscale);
                                clone.AggiuntiTesto(15, 20, percipiente.CodiceFiscale);
                                clone.AggiuntiTesto(15, 24, percipiente.Cognome);
                                clone.AggiuntiTesto(40, 24, percipiente.Nome);
                                clone.AggiuntiTesto(68, 24, percipiente.Sesso);

                                // DataNascita must hold at least three parts separated by single
                                // spaces, read as day, month and year. Fewer parts make the index
                                // access throw IndexOutOfRangeException.
                                string[] d = percipiente.DataNascita.Split(' ');
                                clone.AggiuntiTesto(15, 28, d[0]);
                                clone.AggiuntiTesto(19, 28, d[1]);
                                clone.AggiuntiTesto(23, 28, d[2]);
                                clone.AggiuntiTesto(29, 28, percipiente.ComuneNascita);
                                clone.AggiuntiTesto(66, 28, percipiente.ProvinciaNascita);
                                // The 8 per mille form is a single clone appended as it is, with
                                // no blank page after it.
                                totale.AggiungiPdf(clone.StreamPdf());
                            }



                        }

                    }
                }

                // Ciclo sui redditi diversi dal lavoro dipendente
                // Lavoro autonomo

                if (swCULA)
                {
                    // Starting values only. GetDatiStampaLA assigns both through out parameters.
                    ObservableCollection<Latestata770> TestateLA = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> DettagliLA = new ObservableCollection<Ladettaglio770>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // Loaded once per company with AziendaStampa, the same filter used for the
                    // employee data, rather than the current company's Id. The where clause below
                    // keeps only headers of the current company.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out TestateLA, out DettagliLA);
                    // A null or empty result skips the self-employed part for this company without
                    // error.
                    if (TestateLA != null && TestateLA.Count > 0)
                    {
                        // Headers are ordered by IdAnagrafica. Unlike the employee loop, the
                        // worker's data is fetched again for every header, with no cache.
                        foreach (Latestata770 progressivola in from l in TestateLA where l.IdAzienda == aziendadastampare.Id orderby l.IdAnagrafica ascending select l)
                        {
                            percipiente = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);

                            // Rows of the header in ascending Rigo order, so row 1 and its
                            // registry page come first.
                            foreach (Ladettaglio770 rigo in from d in DettagliLA where d.IdTestata == progressivola.ID orderby d.Rigo ascending select d)
                            {
                                // For row 1, a registry page is added with an empty label and a
                                // null header, since self-employed headers are not Ldtestata770
                                // objects.
                                if (rigo.Rigo == 1)
                                    totale.AggiungiPdf(AnagraficaCU(string.Empty, Anno, azienda, null, percipiente));
                                // One page set per row from StampaCULA2016, appended as it is. No
                                // page counting or duplex padding applies to these certificates.
                                totale.AggiungiPdf(StampaCULA2016(Anno, percipiente, rigo, true).StreamPdf());
                            }
                        }
                    }

                }
            }
            // Pages are in append order: for each company, employee certificates and 8 per mille
            // forms first, then self-employed certificates.
            return totale;
        }
    }
}
