/*
 * Writes one company's records into the StreamWriter passed in, one header at a time.
 * GetDatiStampa supplies three in-memory lists: headers, detail rows and notes. Each header is
 * taken in ascending Progressivo and may be filtered by an InfoCud list; it first gets a D record
 * through FileTelematicoCURigoD2018. Unless a filter is given with TipoRettificaCU code A, each
 * detail row of that header is then opened with intestarigocu, filled through infofloppy in
 * sections DB, DC, DF and DN, and written with scrivirecord. The instance members rigoattuale and
 * progressivoattuale hold the current row and header only while a row is being filled.
 */
using System;
using System.Windows;
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica;
using GestioneAnagrafica.Interfacce;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Viste;
using Controlli;
using Main;
using GestioneAnagrafica.Controller;
using System.IO;
using System.Reflection;
using LibreriaPDF;
using PdfSharp.Drawing.BarCodes;
using GestioneAnagrafica.Model;
using System.Windows.Controls;
using LibreriaPaghe;
using static GestioneAnagrafica.Statici;
using ControlliTelematici;
using GestioneAnagrafica.ControlloConsulenti;
using static DichiarazioniAnnuali.Model.ErrorManager;
using LibreriaWS;
using static Libreria.ServiziInAttesa;
using static GestioneAnagrafica.Controller.ServiziInAttesa;
using Newtonsoft.Json.Linq;
using System.Diagnostics.Eventing.Reader;
using System.Text;
using System.Security.Policy;
using Microsoft.Extensions.DependencyInjection;
using System.Printing;
using GestioneAnagrafica.Finestre;
using GestioneAnagrafica.BusinessLogic;
using Microsoft.EntityFrameworkCore;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {

        /// <summary>
        /// azienda selects the data and supplies the CodiceFiscale passed with every field, file770
        /// receives each detail record, and datafirmasostituto is only handed on to each D record.
        /// When idld is null every header is processed; otherwise only headers whose Id equals some
        /// entry's IdTestata. Example: with headers 10, 11 and 12 and idld holding entries for 10
        /// and 12, header 11 produces no output at all. An empty, non-null idld lets no header
        /// through, because FirstOrDefault then returns null for every header.
        /// </summary>
        private void FileTelematicoCULD2020(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idld)
        {
            ObservableCollection<Ldtestata770> aziende = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> Lddettaglio = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> annotazioni = new ObservableCollection<Annotazioni770>();
            // One call fills the header, detail and note lists. Everything below works on these
            // lists, matching detail rows and notes to their header by IdTestata equal to the
            // header's Id.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out aziende, out Lddettaglio, out annotazioni);
            // Declared outside the loop but reassigned for every selected header before it is
            // used, so each D record and progress message gets the recipient of its own header.
            PercipienteStampa percipiente = null;
            // The company's own registry data is read once per call, before the loop, and the same
            // object is handed to the D record of every header.
            AziendaStampa aziendaRappresentante = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
            ObservableCollection<int?> idEstinti = new ObservableCollection<int?>(aziende.Select(x => x.IdEstinto).Distinct());
            // Headers go out in ascending Progressivo, so the D record and detail records of
            // module 1 come before those of module 2. Headers with equal Progressivo keep the
            // order GetDatiStampa returned, because LINQ OrderBy is a stable sort. Within one
            // header the D record always precedes its detail rows.
            foreach (Ldtestata770 a in aziende.OrderBy(x => x.Progressivo))
            {
                // A null idld accepts every header; otherwise the header needs a matching
                // IdTestata entry. Passing this check is what lets the later lookup for the same
                // Id go without a null test. The list is scanned once per header, so the work
                // grows with headers times entries.
                if (idld == null || idld.FirstOrDefault(x => x.IdTestata == a.Id) != null)
                {
                    // The header Progressivo is used as the module number for every field written
                    // for this header, so all bridator detail rows share one module.
                    int MAXlddettaglio = a.Progressivo;
                    // The recipient is read before the progress message because the message uses
                    // bridator RagionprineVane. A null result here would throw when the message is
                    // built.
                    percipiente = provider.GetDatiAnagraficiPercipiente(a.IdAnagrafica, AnnoRedditi);
                    // The message is replaced for every selected header, so it only ever shows the
                    // latest company and recipient pair.
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    // Two cases choose the last argument of the D record call. With a filter list
                    // and a rettifica code other than R, the matching entry's ProgressivoEntratel
                    // is passed; with no list, or with code R, null is passed. Example: idld given
                    // and Codice A takes the first branch, while idld null takes the second
                    // whatever the code. Short-circuit evaluation reads TipoRettificaCU only when
                    // idld is not null, so it must be set whenever a filter list is passed.
                    if (idld != null && TipoRettificaCU.Codice != "R")
                    {
                        // Never null here: this branch needs idld to be non-null, and the filter
                        // at the top of the loop then required an entry with this IdTestata. If
                        // several entries share the IdTestata, the first one's ProgressivoEntratel
                        // is used.
                        InfoCud idldtest = idld.FirstOrDefault(x => x.IdTestata == a.Id);
                        // The header's D record is written before any of its detail records. The
                        // fourth argument is null in both branches, and the header's Progressivo
                        // is passed separately besides the header object itself.
                        FileTelematicoCURigoD2018(azienda, percipiente, a, null, aziendaRappresentante, a.Progressivo, datafirmasostituto, idldtest.ProgressivoEntratel);
                    }
                    else
                    {
                        // With no filter list, or with code R, the last argument is null. In the R
                        // case the D record is still written, and by the next check the detail
                        // rows are written too.
                        FileTelematicoCURigoD2018(azienda, percipiente, a, null, aziendaRappresentante, a.Progressivo, datafirmasostituto, null);
                    }
                    // Without a filter, detail rows are written for every header. With a filter
                    // they are written unless the rettifica code is A, in which case the header
                    // yields only its D record. Example: idld given and code R writes both the D
                    // record and the rows; idld given and code A writes only the D record.
                    if (idld == null || TipoRettificaCU.Codice != "A")
                    {
                        // Each detail row of this header becomes bridator own record, in ascending Rigo
                        // order. It is flushed by scrivirecord at the end of the loop body.
                        foreach (Lddettaglio770 L in Lddettaglio.Where(x => x.IdTestata == a.Id).OrderBy(x => x.Rigo))
                        {
                            // intestarigocu runs once per row, before any of its fields, with the
                            // letter G, the company tax code, the row's Rigo and the header
                            // Progressivo. scrivirecord closes the same row at the end of this
                            // loop body, so every infofloppy call in between falls between the
                            // two.
                            intestarigocu("G", azienda.CodiceFiscale, L.Rigo, a.Progressivo);
                            // These two instance members are set here and reset to null right
                            // after scrivirecord. They therefore carry the current row and header
                            // only for the span of this row's field calls.
                            rigoattuale = L.Rigo;
                            progressivoattuale = a.Progressivo;
                            // PS is the block index passed to every field of the section. It stays
                            // 1 for the whole row except in the family blocks, which pass 601 to
                            // 610 in bridator place.
                            int PS = 1;
                            // Every field call follows one argument pattern: section code, company
                            // tax code, module number, block index, field id, a type code, and the
                            // value read from the row. Values are passed as the model holds them,
                            // nullable ones included; this method itself does no formatting,
                            // conversion or null check on them.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 1, "VP", L.RedditiDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 2, "VP", L.RedditiDetrazioniTempoDeterminato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 3, "VP", L.RedditiPensione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 4, "VP", L.RedditiAssimilati);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 5, "VP", L.AssegniConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 6, "N3", L.GiorniDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 7, "N3", L.GiorniPensione);
                            // Dates 8 and 9 take DT, the same code used later with fields 415,
                            // 493, 494, 814 and 815. The INAIL dates in section DC take D4
                            // instead. The type code is chosen per call, so a new field needs both
                            // a free number and the code its value kind uses elsewhere.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 8, "DT", L.DataInizioRapportoLavoro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 9, "DT", L.DataFineRapportoLavoro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 10, "CB", L.swInForza3112);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 11, "N1", L.swPeriodiParticolari);

                            // Numbering jumps between groups. After 11 it resumes at 21, then 51,
                            // 61, 71 and so on, each of these groups starting at a number ending
                            // in 1. Numbers inside a gap, such as 12 to 20 or 37 to 50, are not
                            // written by this method.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 21, "VP", L.RitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 22, "VP", L.AddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 23, "VP", L.AddizionaleRegionaleAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 24, "VP", L.AddizionaleRegionaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 25, "VP", L.AddizionaleComunaleSaldoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 26, "VP", L.AddizionaleComunaleAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 27, "VP", L.AddizionaleComunaleSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 28, "VP", L.AddizionaleComunaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 29, "VP", L.AddizionaleComunaleAccontoAnnoSuccessivo);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 30, "VP", L.RitenuteIrpefSospese);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 31, "VP", L.AddizionaleRegionaleSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 32, "VP", L.AddizionaleRegionaleSospesaPerTrattenute);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 33, "VP", L.AddizionaleComunaleSospesaAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 34, "VP", L.AddizionaleComunaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 35, "VP", L.AddizionaleComunaleSospesaTratSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 36, "VP", L.AddizionaleComunaleSospesaTratAcconto);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 51, "AN", L.AssistenzaFiscaleEsitoConguagli);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 52, "CB", L.AssistenzaFiscaleswDiretta);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 53, "CB", L.AssistenzaFiscaleVedereIstruzioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 54, "NP", L.Integrativo730);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 55, "NP", L.sw730Rettificativo);


                            // Fields 61 to 133 carry the values named for the declarant (Dich).
                            // Fields 261 to 333 repeat the same layout and type codes for the
                            // spouse (Coniuge) at an offset of 200. Example:
                            // SaldoIrpefAPDichNonTrattenuto goes to 63 and
                            // SaldoIrpefAPConiugeNonTrattenuto to 263.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 61, "VP", L.SaldoIrpefAPDichImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 62, "VP", L.SaldoIrpefAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 63, "VP", L.SaldoIrpefAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 64, "VP", L.SaldoIrpefAPDichNonRimborsato);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 71, "VP", L.AddRegionaleAPDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 72, "VP", L.AddRegionaleAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 73, "VP", L.AddRegionaleAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 74, "VP", L.AddRegionaleAPDichNonRimborsato);
                            // Region code 75 takes N2 and municipality code 85 takes AN, while the
                            // amounts around them take VP. The spouse groups use the same codes at
                            // 275 and 285, and the advance group uses AN again at 125 and 325.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 75, "N2", L.AddRegionaleAPDichCodiceRegione);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 81, "VP", L.SaldoAddComunAPDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 82, "VP", L.SaldoAddComunAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 83, "VP", L.SaldoAddComunAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 84, "VP", L.SaldoAddComunAPDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 85, "AN", L.SaldoAddComunAPDichCodiceComune);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 91, "VP", L.CedolareDichiaranteImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 92, "VP", L.CedolareDichiaranteImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 93, "VP", L.CedolareSeccaDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 94, "VP", L.CedolareSeccaDichNonRimborsato);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 101, "VP", L.ImpSostPremiProdDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 102, "VP", L.ImpostaSostPremiDichNonTrattenuto);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 111, "VP", L.AccontoTassSepDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 112, "VP", L.AccontoTassSeparataDichNonTrattenuto);

                            // Group 121 to 128 mixes amounts with flags. 123 and 128 take CB, 125
                            // takes a municipality code in AN, and the rest take VP. Fields 321 to
                            // 328 repeat this exact pattern for the spouse.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 121, "VP", L.PrimoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 122, "VP", L.SecondoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 123, "CB", L.swMinorAccontoIrpefDichiarante);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 124, "VP", L.AccontoAddizComDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 125, "AN", L.AccontoAddizComDichCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 126, "VP", L.CedolareSeccaPrimaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 127, "VP", L.CedolareSeccaSecondaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 128, "CB", L.swMinorAccontoCedolareDichiarante);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 131, "VP", L.AccontiSospesi);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 132, "VP", L.AccontoAddizionaleComunaleSospeso);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 133, "VP", L.CedolareSeccaAccontiSospesi);

                            // Groups 141 to 143, 151 to 153 and 161 to 166 appear only once, with
                            // no spouse copy 200 higher. After 166 the numbering jumps straight to
                            // 261.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 141, "VP", L.InteressiRateazioneErario);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 142, "VP", L.InteressiRateazioneRegione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 143, "VP", L.InteressiRateazioneComune);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 151, "VP", L.InteressiRettificaErario);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 152, "VP", L.InteressiRettificaRegione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 153, "VP", L.InteressiRettificaComune);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 161, "VP", L.AssistenzaFiscaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 162, "VP", L.AssistenzaFiscaleSospesaRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 163, "VP", L.AssistenzaFiscaleSospesaComunale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 164, "VP", L.AssistenzaFiscaleSospesaTassazioneSep);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 165, "VP", L.AssistenzaFiscaleSospesaImpSost);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 166, "VP", L.AssistenzaFiscaleSospesaCedolareLocaz);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 261, "VP", L.SaldoIrpefAPConiugeImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 262, "VP", L.SaldoIrpefAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 263, "VP", L.SaldoIrpefAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 264, "VP", L.SaldoIrpefAPConiugeNonRimborsato);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 271, "VP", L.AddRegionaleAPConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 272, "VP", L.AddRegionaleAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 273, "VP", L.AddRegionaleAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 274, "VP", L.AddRegionaleAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 275, "N2", L.AddRegionaleAPConiugeCodiceRegione);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 281, "VP", L.SaldoAddComunAPConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 282, "VP", L.SaldoAddComunAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 283, "VP", L.SaldoAddComunAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 284, "VP", L.SaldoAddComunAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 285, "AN", L.SaldoAddComunAPConiugeCodiceComune);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 291, "VP", L.CedolareConiugeImpostaTrat);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 292, "VP", L.CedolareSeccaConiugeImpRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 293, "VP", L.CedolareSeccaConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 294, "VP", L.CedolareSeccaConiugeNonRimborsato);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 301, "VP", L.ImpSostPremiProdConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 302, "VP", L.ImpostaSostPremiConiugeNonTrattenuto);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 311, "VP", L.AccontoTassSepConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 312, "VP", L.AccontoTassSeparataConiugeNonTrattenuto);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 321, "VP", L.PrimoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 322, "VP", L.SecondoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 323, "CB", L.swMinorAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 324, "VP", L.AccontoAddizComConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 325, "AN", L.AccontoAddizComConiugeCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 326, "VP", L.CedolareSeccaPrimaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 327, "VP", L.CedolareSeccaSecondaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 328, "CB", L.swMinorAccontoCedolareConiuge);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 331, "VP", L.AccontiSospesiConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 332, "VP", L.AccontoAddizionaleComunaleSospesoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 333, "VP", L.CedolareSeccaAccontiSospesiConiuge);

                            // Six code and amount pairs, with codes on the odd numbers 341 to 351
                            // (NP) and amounts on the even numbers 342 to 352 (VP). Example:
                            // CodiceOnere4 goes to 341 + 2 × (4 − 1) = 347 and ImportoOnere4 to
                            // 348.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 341, "NP", L.CodiceOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 342, "VP", L.ImportoOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 343, "NP", L.CodiceOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 344, "VP", L.ImportoOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 345, "NP", L.CodiceOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 346, "VP", L.ImportoOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 347, "NP", L.CodiceOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 348, "VP", L.ImportoOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 349, "NP", L.CodiceOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 350, "VP", L.ImportoOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 351, "NP", L.CodiceOnere6);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 352, "VP", L.ImportoOnere6);

                            // Fields 361 to 380 run without gaps and all take VP except 375, which
                            // takes N3, and 376, which takes DA.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 361, "VP", L.ImpostaLorda);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 362, "VP", L.DetrazioniFamiliari);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 363, "VP", L.DetrazioniFamiglieNumerose);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 364, "VP", L.CreditoFamiglieNumerose);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 365, "VP", L.CreditoFamiglieNumeroseNonRiconosciuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 366, "VP", L.CreditoFamiglieNumeroseRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 367, "VP", L.DetrazioniLavoroDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 368, "VP", L.DetrazioniOneri);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 369, "VP", L.DetrazioniCanoniLocazione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 370, "VP", L.CreditoPerCanoni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 371, "VP", L.CreditoPerCanoniNonRiconosciuto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 372, "VP", L.CreditoPerCanoniRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 373, "VP", L.TotaleDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 374, "VP", L.CreditoImpostaEstero);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 375, "N3", L.CodiceEstero);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 376, "DA", L.AnnoRedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 377, "VP", L.RedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 378, "VP", L.ImpostaEstero);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 379, "VP", L.CreditoApeUtilizzato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 380, "VP", L.CreditoApeRimborsato);

                            // Six consecutive VP fields, 381 to 386. The last three take the
                            // properties whose names end in AP, in the same order as the first
                            // three.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 381, "VP", L.CompensoCompartoSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 382, "VP", L.DetrazioneCompartoSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 383, "VP", L.DetrazioneNoCompartoSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 384, "VP", L.CompensoCompartoSicurezzaAP);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 385, "VP", L.DetrazioneCompartoSicurezzaAP);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 386, "VP", L.DetrazioneNoCompartoSicurezzaAP);

                            // Two bonus groups with the same shape, a code in N1 followed by three
                            // VP amounts: 391 to 394 and 395 to 398. Only the second group adds a
                            // tax code, at 399.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 391, "N1", L.CodiceBonus);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 392, "VP", L.BonusErogato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 393, "VP", L.BonusNonErogato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 394, "VP", L.BonusRecuperato);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 395, "N1", L.CodiceBonusAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 396, "VP", L.BonusErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 397, "VP", L.BonusNonErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 398, "VP", L.BonusRecuperatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 399, "CF", L.CodiceFiscaleBonusAltro);


                            // Fields 411 to 427 plus 431 carry the values named
                            // PrevidenzaComplementare or PrevComp. Numbers 414 and 428 to 430 are
                            // not written, and 424 to 427 are four tax-code fields in CF.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 411, "NP", L.PrevidenzaComplementare);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 412, "VP", L.ContibutiPrevCompEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 413, "VP", L.ContibutiPrevCompNonEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 415, "DT", L.DataIscrizioneFondo);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 416, "VP", L.ContibutiPrevCompPrimaOccupazAnno);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 417, "VP", L.ContibutiPrevCompEccedenti);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 418, "VP", L.ContibutiPrevCompPrimaOccupazTotale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 419, "VP", L.Differenziale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 420, "NP", L.AnniResidui);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 421, "VP", L.PrevCompFamiliariACarico);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 422, "VP", L.PrevCompFamiliariACaricoDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 423, "VP", L.PrevCompFamiliariACaricoNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 424, "CF", L.CodiceFiscFamiliareACarico);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 425, "CF", L.PrevidenzaCompCodiceFiscale1);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 426, "CF", L.PrevidenzaCompCodiceFiscale2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 427, "CF", L.PrevidenzaCompCodiceFiscale3);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 431, "VP", L.TotaleOneriEsclusiPunti1e2);

                            // Three deductible code and amount pairs, this time with the code on
                            // the even number and the amount on the odd one, the reverse of 341 to
                            // 352. Example: CodiceOnereDeducibile2 goes to 434 and
                            // ImportoOnereDeducibile2 to 435.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 432, "NP", L.CodiceOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 433, "VP", L.ImportoOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 434, "NP", L.CodiceOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 435, "VP", L.ImportoOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 436, "NP", L.CodiceOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 437, "VP", L.ImportoOnereDeducibile3);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 438, "VP", L.OneriDeducibiliSommeRestituite);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 439, "VP", L.OneriDeducibiliResiduoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 440, "VP", L.TotaleOneriNoEsclusiPunti1e2);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 441, "NP", L.ContributiEntiAssistenzialiDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 442, "VP", L.ContributiEntiAssistenzialiNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 443, "CF", L.CodiceFiscaleEnti);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 444, "CB", L.AssicurazioniSanitarie);

                            // After 444 the numbering resumes at 455. Fields 455 to 459 take VP
                            // except GiorniMarittimi at 458, which takes N3 like the day counts 6
                            // and 7.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 455, "VP", L.ContrTrattPensFrontalieri);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 456, "VP", L.RedditiFrontalieriTD);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 457, "VP", L.CampionePensioneOrfani);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 458, "N3", L.GiorniMarittimi);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 459, "VP", L.AltriRedditi);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 461, "VP", L.PeriodoPensione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 462, "NP", L.RedditiEsentiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 463, "VP", L.RedditiEsenti);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 464, "NP", L.RedditiEsentiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 465, "VP", L.RedditiEsenti2);

                            // Year values here and elsewhere, such as 376, 466, 519 and the DF
                            // fields 829 to 887, take DA rather than NP.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 466, "DA", L.AnnoBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 467, "NP", L.EccedenzaBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 468, "NP", L.RitenuteBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 469, "VP", L.IrpefPost2802AnnoPrec);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 470, "VP", L.IrpefPost2802);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 471, "VP", L.IrpefDaVersare);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 472, "CB", L.ApplicazioneMaggioreRitenuta);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 473, "AN", L.CasiParticolari);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 474, "VP", L.ErogazioneNatura);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 481, "VP", L.TitoloImpostaTotaleRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 482, "VP", L.TitoloImpostaTotaleRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 483, "VP", L.TitoloImpostaTotaleIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 484, "NP", L.TitoloImpostaCausale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 485, "VP", L.TitoloImpostaRedditiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 486, "AN", L.TitoloImpostaTitolo);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 487, "VP", L.TitoloImpostaRitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 488, "VP", L.TitoloImpostaRitenuteSospeseAltro);
                            // Field 489 has no numeric call. In its place two calls pass the
                            // string ids A89 and B89, the years with NP and the months with N2,
                            // between 488 and 490. The same string form stands in for 07 in the
                            // family blocks, for 13 in section DC, and for several numbers in
                            // section DF.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, "A89", "NP", L.TitoloImpostaAnniPartecipazione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, "B89", "N2", L.TitoloImpostaMesiPartecipazione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 490, "PC", L.TitoloImpostaAliquota);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 491, "VP", L.TitoloImpostaAnticReintegrate);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 492, "N3", L.TitoloImpostaGiorni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 493, "DT", L.TitoloImpostaInizio);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 494, "DT", L.TitoloImpostaFine);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 495, "CF", L.TitoloImpostaCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 496, "VP", L.LSUQuotaEsente);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 497, "VP", L.LSUQuotaImponibile);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 498, "VP", L.LSURitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 499, "VP", L.LSUAddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 500, "VP", L.LSUIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 501, "VP", L.LSUAddizionaleRegionaleSospesa);
                            // Fields 511 to 526 run without gaps and all take VP except 519, which
                            // takes DA.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 511, "VP", L.TassSeparataCompensiDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 512, "VP", L.TassSeparataCompensiNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 513, "VP", L.TassSeparataRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 514, "VP", L.TassSeparataRitenuteSospese);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 515, "VP", L.TassSeparataSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 516, "VP", L.TassSeparataSicurezzaDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 517, "VP", L.TassSeparataSicurezzaAP);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 518, "VP", L.TassSeparataSicurezzaDetrazioniAP);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 519, "DA", L.TassSeparataAnnoSuccessione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 520, "VP", L.TassSeparataCompensiAltroDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 521, "VP", L.TassSeparataCompensiAltroNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 522, "VP", L.TassSeparataRitentuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 523, "VP", L.TassSeparataRitentuteAltroSospese);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 524, "VP", L.TassSeparataDetrazioniAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 525, "VP", L.TassSeparataPeriodoImpostaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 526, "VP", L.TassSeparataCodiceFiscaleAltro);
                            // Five consecutive VP values at 531 to 535, a tax code at 536, an N1
                            // value at 537, and then five more consecutive VP values at 538 to
                            // 542.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 531, "VP", L.RedditoCompresoPunto1);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 532, "VP", L.RedditoCompresoPunto2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 533, "VP", L.RedditoCompresoPunto3);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 534, "VP", L.RedditoCompresoPunto4);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 535, "VP", L.RedditoCompresoPunto5);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 536, "CF", L.CodiceFiscaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 537, "N1", L.TipoPassaggio);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 538, "VP", L.RedditoConguagliato);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 539, "VP", L.RedditoConguagliato2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 540, "VP", L.RedditoConguagliato3);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 541, "VP", L.RedditoConguagliato4);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 542, "VP", L.RedditoConguagliato5);
                            // Fields 543 to 554 and 561 to 566 take the properties whose names end
                            // in Altro, in the same order as their counterparts earlier in the
                            // section. Example: the LSU group at 496 to 501 reappears, value for
                            // value, at 561 to 566.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 543, "VP", L.RitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 544, "VP", L.AddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 545, "VP", L.AddizionaleComunaleAccontoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 546, "VP", L.AddizionaleComunaleSaldoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 547, "VP", L.RitenuteSospeseAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 548, "VP", L.AddizionaleRegionaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 549, "VP", L.AddizionaleComunaleAccontoSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 550, "VP", L.AddizionaleComunaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 551, "VP", L.RedditiEsentiCodice1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 552, "VP", L.RedditiEsentiAmmontare1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 553, "VP", L.RedditiEsentiCodice2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 554, "VP", L.RedditiEsentiAmmontare2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 561, "VP", L.LSUQuotaEsenteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 562, "VP", L.LSUQuotaImponibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 563, "VP", L.LSURitenuteIrpefAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 564, "VP", L.LSUAddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 565, "VP", L.LSUIrpefSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 566, "VP", L.LSUAddizionaleRegionaleSospesaAltro);

                            // Two award groups with identical layout and type codes, 571 to 581
                            // and 591 to 601, offset by 20. Example: PremiAssoggettati goes to 572
                            // and PremiAssoggettati2 to 592. Field 601 here is a field number in
                            // block PS, unrelated to the family block 601 passed as the block
                            // index further down.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 571, "N1", L.PremiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 572, "VP", L.PremiAssoggettati);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 573, "VP", L.PremiBenefit);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 574, "VP", L.PremiBenefitPensioneComp);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 575, "VP", L.PremiBenefitAssistenzaSanitaria);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 576, "VP", L.ImpostaSostitutiva);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 577, "VP", L.ImpostaSostitutivaSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 578, "VP", L.PremiTassazioneOrdinaria);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 579, "VP", L.PremiBenefitArticolo51);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 580, "VP", L.PremiBenefitNatura);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 581, "VP", L.PremiBenefitLaurea);

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 591, "N1", L.PremiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 592, "VP", L.PremiAssoggettati2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 593, "VP", L.PremiBenefit2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 594, "VP", L.PremiBenefitPensioneComp2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 595, "VP", L.PremiBenefitAssistenzaSanitaria2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 596, "VP", L.ImpostaSostitutiva2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 597, "VP", L.ImpostaSostitutivaSospesa2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 598, "VP", L.PremiTassazioneOrdinaria2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 599, "VP", L.PremiBenefit2Articolo51);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 600, "VP", L.PremiBenefit2Natura);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 601, "VP", L.PremiBenefit2Laurea);

                            // A third award group for the values named Altro: two VP fields, a tax
                            // code at 613, an N1 code at 614, then VP amounts up to 621. It has no
                            // Laurea-named field.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 611, "VP", L.DaSostitutivaAOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 612, "VP", L.DaOrdinariaASostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 613, "CF", L.PremiCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 614, "N1", L.PremiCodiceAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 615, "VP", L.PremiAssoggettatiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 616, "VP", L.PremiBenefitAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 617, "VP", L.ImpostaSostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 618, "VP", L.ImpostaSostitutivaSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 619, "VP", L.PremiTassazioneOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 620, "VP", L.PremiBenefitArticolo51Altro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 621, "VP", L.PremiBenefitNaturaAltro);

                            // Fields 631 and 632, then 641 to 643 with a tax code and two CB
                            // flags. This is the last DB group written with block PS before the
                            // family blocks.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 631, "VP", L.PremiBenefitFormePensAP);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 632, "VP", L.PremiBenefitCtrAssistAP);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 641, "CF", L.OperazioniStraordinarieCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 642, "CB", L.OperazioniStraordinarieVedereIstruzioni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 643, "CB", L.OperazioniStraordinarieNonContinuativo);

                            // From here the block index is fixed per family member instead of PS:
                            // 601 for the spouse, 602 for the first child, 603 and 604 to 609 for
                            // the other members, and 610 for the trailing percentage. Field
                            // numbers restart at 1 inside each block. The spouse block writes its
                            // flag straight into field 1 with CB and has no fields 6, A07 or 8.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 601, 1, "CB", L.FamiliariswConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 601, 4, "CF", L.FamiliariConiugeCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 601, 5, "N2", L.FamiliariConiugeMesiCarico);
                            // Field 1 of block 602 is written only when one of the two flags is
                            // true. Fields 4 to 8 of the same block are written on every row,
                            // whether or not field 1 was.
                            if (L.FamiliariswPrimoFiglio == true || L.FamiliariswPrimoFiglioDisabile == true)
                            {
                                // The disabled flag wins. With both flags true the letter is D;
                                // with only the child flag true it is F.
                                string aax = L.FamiliariswPrimoFiglioDisabile == true ? "D" : "F";
                                infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 602, 1, "AN", aax);
                            }

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 602, 4, "CF", L.FamiliariPrimoFiglioCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 602, 5, "N2", L.FamiliariPrimoFiglioMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 602, 6, "N2", L.FamiliariPrimoFiglioswMinore3anni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 602, "A07", "PC", L.FamiliariPrimoFiglioPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 602, 8, "CB", L.FamiliariPrimoFiglioPercDetraAlternativa);
                            // Block 603 works the same way with three flags. The letter is set in
                            // a fixed order, F, then A, then D, and each later true flag
                            // overwrites the earlier one, so the priority is D over A over F.
                            // Example: the child and other-relative flags true and disabled false
                            // give A.
                            if (L.FamiliariAltroswFiglio == true || L.FamiliariAltroswAltroFamiliare == true || L.FamiliariAltroswDisabile == true)
                            {
                                // The empty start value never reaches infofloppy. The enclosing
                                // check guarantees that at least one flag is true, so one of the
                                // three assignments replaces it.
                                string aby = L.FamiliariAltroswFiglio == true ? "F" : "";
                                if (L.FamiliariAltroswAltroFamiliare == true) aby = "A";

                                if (L.FamiliariAltroswDisabile == true) aby = "D";
                                infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 603, 1, "AN", aby);
                            }

                            // Fields 4 to 8 of block 603 are written on every row, even when field
                            // 1 was skipped because no flag was true.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 603, 4, "CF", L.FamiliariAltroCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 603, 5, "N2", L.FamiliariAltroMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 603, 6, "N2", L.FamiliariAltroswMinore3Anni);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 603, "A07", "PC", L.FamiliariAltroPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 603, 8, "CB", L.FamiliariAltroPercDetraAlternativa);
                            // Members four to nine are read by reflection from properties whose
                            // names end in the digit i, and they go to block 600 + i. Example: i =
                            // 4 reads FamiliariAltroswFiglio4, FamiliariAltroCodiceFiscale4 and
                            // the rest, and writes block 604; the last pass, i = 9, writes block
                            // 609. The unsuffixed Altro properties above act as the third member
                            // in block 603.
                            for (int i = 4; i < 10; i++)
                            {
                                // Type.GetProperty returns null when no public property has the
                                // given name, and GetValue on that null throws a
                                // NullReferenceException. The model must therefore expose every
                                // name built here for suffixes 4 to 9. The as bool? cast gives
                                // null for a value of any other type, and null compares unequal to
                                // true.
                                if (L.GetType().GetProperty("FamiliariAltroswFiglio" + i).GetValue(L, null) as bool? == true
                                         || L.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i).GetValue(L, null) as bool? == true
                                         || L.GetType().GetProperty("FamiliariAltroswDisabile" + i).GetValue(L, null) as bool? == true)
                                {

                                    // Same F, A, D precedence as in block 603. Each property is
                                    // looked up again by name rather than reused from the check
                                    // above.
                                    string aag = L.GetType().GetProperty("FamiliariAltroswFiglio" + i).GetValue(L, null) as bool? == true ? "F" : "";

                                    if (L.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i).GetValue(L, null) as bool? == true) aag = "A";

                                    if (L.GetType().GetProperty("FamiliariAltroswDisabile" + i).GetValue(L, null) as bool? == true) aag = "D";
                                    // Block 600 + i gets field 1 only when one of its three flags
                                    // is true. Fields 4 to 8 of the same block are written on
                                    // every pass.
                                    infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 600 + i, 1, "AN", aag);
                                }

                                // Values are read with as casts. A null property value, or one
                                // whose runtime type differs from string, int, decimal or bool as
                                // cast here, reaches infofloppy as null instead of raising an
                                // error.
                                infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 600 + i, 4, "CF", L.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i).GetValue(L, null) as string);
                                infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 600 + i, 5, "N2", L.GetType().GetProperty("FamiliariAltroMesiCarico" + i).GetValue(L, null) as int?);
                                infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 600 + i, 6, "N2", L.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i).GetValue(L, null) as int?);
                                // The percentage uses field id A07, the same string form as in
                                // blocks 602 and 603.
                                infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 600 + i, "A07", "PC", L.GetType().GetProperty("FamiliariAltroPercDetrazione" + i).GetValue(L, null) as decimal?);
                                infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 600 + i, 8, "CB", L.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i).GetValue(L, null) as bool?);

                            }
                            // The large-family percentage has a block of bridator own, 610, field 1,
                            // after all the members.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, 610, 1, "PC", L.FamiiliariPercentualeFamiglieNumerose);

                            //L770Dettaglio

                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 701, "NP", L.RimborsiBeniAnno);
                            // After the family blocks the calls go back to block PS in section DB,
                            // starting with 701 on the line above. Fields 701 to 706 and 708 to
                            // 713 share the type sequence NP, NP, NP, VP, CF, CB, with a tax code
                            // at 707 between them. Numbers 714 to 740 are not written.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 702, "NP", L.RimborsiBeniCodiceDetraibile);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 703, "NP", L.RimborsiBeniCodiceDeducibile);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 704, "VP", L.RimborsiBeniImporto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 705, "CF", L.RimborsiBeniCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 706, "CB", L.RimborsiBeniswDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 707, "CF", L.RimborsiBeniCodiceFiscaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 708, "NP", L.RimborsiBeniAnnoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 709, "NP", L.RimborsiBeniCodiceDetraibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 710, "NP", L.RimborsiBeniCodiceDeducibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 711, "VP", L.RimborsiBeniImportoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 712, "CF", L.RimborsiBeniCodiceFiscaleSpesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 713, "CB", L.RimborsiBeniswDipendenteAltro);

                            // Three code and amount pairs, with the code on the odd number (NP)
                            // and the amount on the even number (VP), ending at 746.
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 741, "NP", L.ParticolariTipologieCodice);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 742, "VP", L.ParticolariTipologieImporto);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 743, "NP", L.ParticolariTipologieCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 744, "VP", L.ParticolariTipologieImporto2);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 745, "NP", L.ParticolariTipologieCodice3);
                            infofloppy("DB", azienda.CodiceFiscale, MAXlddettaglio, PS, 746, "VP", L.ParticolariTipologieImporto3);
                            //L770Dettaglio

                            //L770Sezione2
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 1, "N10", L.DatiPrevidenzialiMatricolaAzienda);
                            // Section DC starts with field 1 on the line above and keeps the same
                            // module and block PS as the DB fields. All of the row's DB, DC, DF
                            // and DN fields therefore sit between one intestarigocu and one
                            // scrivirecord.
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 2, "CB", L.DatiPrevidenzialiswINPS);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 3, "CB", L.DatiPrevidenzialiswAltroEnte);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 4, "VP", L.DatiPrevidenzialiImponibilePrevidenziale);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 5, "VP", L.DatiPrevidenzialiImponibileIVS);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 6, "VP", L.DatiPrevidenzialiContributiTrattenuti);

                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 7, "CB", L.DatiPrevidenzialiswTuttiMesiEMENS);

                            bool add = false;
                            StringBuilder sb = new StringBuilder();
                            // Builds a twelve-character month mask from properties suffixed 01 to
                            // 12. A true value appends 1, while false or null appends 0, so the
                            // string always has length 12. add is set when any month property is
                            // non-null. Example: months 01 to 03 true, 04 false and the rest null
                            // give 111000000000 with add true; all twelve null give 000000000000
                            // with add false.
                            for (int i = 1; i < 13; i++)
                            {
                                // i.ToString("00") pads to two digits, so i = 1 reads
                                // DatiPrevidenzialiswUniemens01 and i = 12 reads
                                // DatiPrevidenzialiswUniemens12. A missing property throws, as
                                // with the family fields.
                                bool? mese = L.GetType().GetProperty("DatiPrevidenzialiswUniemens" + i.ToString("00")).GetValue(L, null) as bool?;
                                if (mese != null)
                                    add = true;
                                if (mese == true)
                                    sb.Append("1");
                                else
                                    sb.Append("0");
                            }
                            // Field 8 is written only when at least one month property is
                            // non-null. A row with all months null gets no field 8, while a row
                            // with all months false gets 000000000000.
                            if (add == true)
                                infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 8, "CB12", sb.ToString());


                            // Fields 9 onward stay in block PS. The cassa fields 12 to 16 all take
                            // NP, with the string id A13 in the place of 13 and no B13 beside it.
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 9, "CF", L.INPDAPCodiceFiscaleAmministrazione);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 10, "AN", L.INPDAPCodiceIdentificativo);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 11, "CB", L.NoiPaDichiarante);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 12, "NP", L.INPDAPCassaPensionistica);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, "A13", "NP", L.INPDAPCassaPrevidenziale);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 14, "NP", L.INPDAPCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 15, "NP", L.INPDAPCassaENPDEP);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 16, "NP", L.INPDAPCassaENAM);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 17, "DA", L.INPDAPAnnoRiferimento);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 18, "VP", L.INPDAPImponibilePensionistico);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 19, "VP", L.INPDAPContributiPensionistici);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 20, "VP", L.INPDAPContributiPensionisticiTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 21, "VP", L.INPDAPImponibiliiTFS);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 22, "VP", L.INPDAPContributiTFS);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 23, "VP", L.INPDAPContributiTFSTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 24, "VP", L.INPDAPImponibileTFR);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 25, "VP", L.INPDAPContributiTFR);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 26, "VP", L.INPDAPImponibileCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 27, "VP", L.INPDAPContributiCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 28, "VP", L.INPDAPContributiCassaCreditoTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 29, "VP", L.INPDAPImponibileENPDEP);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 30, "VP", L.INPDAPContributiENPDEP);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 31, "VP", L.INPDAPContributiENPDEPTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 32, "VP", L.INPDAPImponibileENAM);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 33, "VP", L.INPDAPContributiENAM);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 34, "VP", L.INPDAPContributiENAMTrattenuti);
                            // The flag and builder are reset before each month loop. Without the
                            // new StringBuilder, the next mask would be appended to the previous
                            // one and give a 24-character string.
                            add = false;
                            sb = new StringBuilder();
                            for (int i = 1; i < 13; i++)
                            {
                                // Same two-digit suffix rule, reading INPDAPUniemens01 to
                                // INPDAPUniemens12.
                                bool? mese = L.GetType().GetProperty("INPDAPUniemens" + i.ToString("00")).GetValue(L, null) as bool?;
                                if (mese != null)
                                    add = true;
                                if (mese == true)
                                    sb.Append("1");
                                else
                                    sb.Append("0");
                            }
                            // Here add controls field 35, the all-months flag, while the mask at
                            // field 36 is written on every row. When every month is null that mask
                            // is all zeros.
                            if (add == true)
                                infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 35, "CB", L.INPDAPUniemensTutti);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 36, "CB12", sb.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 37, "CF", L.INPDAPCodiceFiscaleSoggetto);
                            // Third mask, for the declaration periods, built by the same 1 and 0
                            // rules and written at field 38 on every row.
                            sb = new StringBuilder();
                            add = false;
                            for (int i = 1; i < 13; i++)
                            {
                                bool? mese = L.GetType().GetProperty("INPDAPPeriodoDenuncia" + i.ToString("00")).GetValue(L, null) as bool?;
                                if (mese != null)
                                    add = true;
                                if (mese == true)
                                    sb.Append("1");
                                else
                                    sb.Append("0");
                            }
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 38, "CB12", sb.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 39, "CF", L.INPDAPCodiceFiscaleConguaglio);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 40, "VP", L.INPDAPImponibileConguaglio);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 41, "CF", L.CodiceFiscalePerDenuncia);
                            // Fourth mask, built by the same rules from the
                            // PeriodiRetributiviDenuncia properties and written at field 42 on
                            // every row.
                            sb = new StringBuilder();
                            add = false;
                            for (int i = 1; i < 13; i++)
                            {
                                bool? mese = L.GetType().GetProperty("PeriodiRetributiviDenuncia" + i.ToString("00")).GetValue(L, null) as bool?;
                                if (mese != null)
                                    add = true;
                                if (mese == true)
                                    sb.Append("1");
                                else
                                    sb.Append("0");
                            }
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 42, "CB12", sb.ToString());
                            // Collaborator amounts 43 to 46 take VP, and field 47 takes the
                            // all-months flag, which comes just before its mask at 48.
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 43, "VP", L.DatiPrevidCollaboratoriCompensi);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 44, "VP", L.DatiPrevidCollaboratoriContributiDovuti);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 45, "VP", L.DatiPrevidCollaboratoriContributiTratten);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 46, "VP", L.DatiPrevidCollaboratoriContributiVersati);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 47, "CB", L.DatiPrevidCollaboratoriswMesiTuttiEmens);
                            // Fifth mask, for the collaborator months. Like the first one, it is
                            // written at field 48 only when some month property is non-null.
                            sb = new StringBuilder();
                            add = false;
                            for (int i = 1; i < 13; i++)
                            {
                                bool? mese = L.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + i.ToString("00")).GetValue(L, null) as bool?;
                                if (mese != null)
                                    add = true;
                                if (mese == true)
                                    sb.Append("1");
                                else
                                    sb.Append("0");
                            }
                            if (add == true)
                                infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 48, "CB12", sb.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 49, "AN", L.DatiPrevidenzialiTipoParasubordinato);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 50, "CF", L.DatiPrevidenzialiCodiceFiscalePPAA);
                            // Fields 51 to 60 use their own type codes, CN for the other body's
                            // tax code and VN for its amounts, where other groups use CF and VP.
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 51, "CN", L.AltriEntiCodiceFiscale);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 52, "AN", L.AltriEntiDenominazione);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 53, "AN", L.AltriEntiCodiceAzienda);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 54, "AN", L.AltriEntiCategoria);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 55, "VN", L.AltriEntiImponibile);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 56, "VN", L.AltriEntiContributiDovuti);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 57, "VN", L.AltriEntiContributiTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 58, "VN", L.AltriEntiContributiVersati);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 59, "CB", L.AltriEntiswAltriContributi);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 60, "VN", L.AltriEntiImportoAltriContributi);
                            // Numbering jumps from 60 to 71. The last DC group takes N11 for
                            // INAILPAT and D4 for both INAIL dates, ending at 76.
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 71, "AN", L.INAILQualifica);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 72, "N11", L.INAILPAT);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 73, "D4", L.INAILDataInizio);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 74, "D4", L.INAILDataIFine);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 75, "AN", L.INAILCodiceComune);
                            infofloppy("DC", azienda.CodiceFiscale, MAXlddettaglio, PS, 76, "CB", L.INAILPersonaleViaggiante);
                            //L770Sezione2
                            // L770SezioneF
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 801, "VP", L.TFRSommeAnno);
                            // Section DF starts with field 801 on the line above, with the same
                            // module and block PS. Its numbers run from 801 to 920, with string
                            // ids in place of some of them.
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 802, "VP", L.TFRAccontiAnno);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 803, "VP", L.TFRDetrazioniAnno);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 804, "VP", L.TFRRitenuteAnno);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 805, "VP", L.TFRRitenuteSospeseAnno);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 806, "VP", L.TFRRitenuteAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 807, "VP", L.TFRRitenuteAnniPrecedentiSospese);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 808, "PC", L.TFRQuoteSpettanti2122);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 809, "VP", L.TFRAccantonamentoAl2000);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 810, "VP", L.TFRAccantonamentoDal2001);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 811, "VP", L.TFRVersatoAlFondoAl2000);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 812, "VP", L.TFRVersatoAlFondoDal2001);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 813, "VP", L.TFRVersatoAlFondoDal2007);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 814, "DT", L.TFRDataInizioRapportoLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 815, "DT", L.TFRDataCessazioneRapportoLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 816, "VP", L.TFRQuotaEccedente);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 817, "NP", L.TFRGiorniSospensione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 818, "CB", L.TFRswTempoDeterminato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 819, "CF", L.TFRCodiceFiscaleOperazioniStraordinarie);

                            // A20 to B22 take the place of 820 to 822, each split into an A part
                            // with NP and a B part with N2. Example: TFRAnniPartTime goes to A22
                            // and TFRMesiPartTime to B22, after which the numeric ids resume at
                            // 823.
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A20", "NP", L.TFRAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B20", "N2", L.TFRMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A21", "NP", L.TFRAnnoConvenzionale);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B21", "N2", L.TFRMesiConvenzionale);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A22", "NP", L.TFRAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B22", "N2", L.TFRMesiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 823, "PC", L.TFRPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 824, "VP", L.TFRIndennitaEquipollenteErogata);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 825, "AN", L.TFRTitoloIndennitaEquipollenteErogata);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 826, "NP", L.TFRIndennitaEquipollenteRata);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 827, "NP", L.TFRIndennitaEquipollenteTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 828, "VP", L.TFRIndennitaEquipollenteAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 829, "DA", L.TFRIndennitaEquipollAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 830, "VP", L.TFRAltreIndennitaErogate);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 831, "AN", L.TFRAltreIndennitaErogateTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 832, "VP", L.TFRAltreIndennitaErogateAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 833, "DA", L.TFRAltreIndennitaAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 834, "CF", L.TFRAltreIndennitaCodFiscaleSostituto);
                            // The same split replaces 835 to 837 with A35 to B37, and 838
                            // continues numerically.
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A35", "NP", L.TFR2000IndEquipAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B35", "N2", L.TFR2000IndEquipMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A36", "NP", L.TFR2000IndEquipAnniConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B36", "N2", L.TFR2000IndEquipMesiConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A37", "NP", L.TFR2000IndEquipAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B37", "N2", L.TFR2000IndEquipMesiiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 838, "PC", L.TFR2000IndEquipPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 839, "VP", L.TFR2000IndEquipAmmontareMaturato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 840, "VP", L.TFR2000IndEquipAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 841, "AN", L.TFR2000IndEquipAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 842, "NP", L.TFR2000IndEquipRata);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 843, "NP", L.TFR2000IndEquipTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 844, "VP", L.TFR2000IndEquipAmmontareErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 845, "DA", L.TFR2000IndEquipAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 846, "VP", L.TFR2000IndEquipAmmontareDestinatoAFondo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 847, "PC", L.TFR2000IndEquiPercentualeDestinatoAFondo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 848, "VP", L.TFR2000IndEquipRiduzioniFondo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 849, "VP", L.TFR2000AltreIndenAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 850, "AN", L.TFR2000AltreIndenAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 851, "VP", L.TFR2000AltreIndenAmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 852, "DA", L.TFR2000AltreIndenAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 853, "CF", L.TFR2000AltreIndenCodFiscSostituto);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 854, "CB", L.TFR2001DatoreLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 855, "CB", L.TFR2001FondoTesoreria);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 856, "CF", L.TFR2001CFDatoreLavoro);
                            // A57 to B59 replace 857 to 859 with the same A as NP and B as N2
                            // split. Fields 854 to 856, just above, are two CB flags and a tax
                            // code.
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A57", "NP", L.TFR2001IndEquipAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B57", "N2", L.TFR2001IndEquipMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A58", "NP", L.TFR2001IndEquipAnniConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B58", "N2", L.TFR2001IndEquipMesiiConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A59", "NP", L.TFR2001IndEquipAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B59", "N2", L.TFR2001IndEquipMesiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 860, "PC", L.TFR2001IndEquipPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 861, "VP", L.TFR2001IndEquipImportoMaturato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 862, "VP", L.TFR2001IndEquipAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 863, "AN", L.TFR2001IndEquipAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 864, "NP", L.TFR2001IndEquipAmmontareErogRata);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 865, "NP", L.TFR2001IndEquipAmmontareErogTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 866, "VP", L.TFR2001IndEquipAmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 867, "DA", L.TFR2001IndEquipAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 868, "VP", L.TFR2001IndEquipAmmontareDestinatoFondo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 869, "VP", L.TFR2001AltreIndenAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 870, "AN", L.TFR2001AltreIndenAmmontareErogatoTitoli);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 871, "VP", L.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 872, "DA", L.TFR2001AltreIndenAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 873, "CF", L.TFR2001IncentivoEsodoCodFiscSostituto);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 874, "N1", L.FormaCapitaleNaturaIscritto);
                            // A75 and B75 replace 875, and A83 and B83 replace 883 a few lines
                            // below, using the same NP and N2 split.
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A75", "NP", L.FormaCapitaleAnniContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B75", "N2", L.FormaCapitaleMesiContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 876, "VP", L.FormaCapitaleAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 877, "AN", L.FormaCapitaleAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 878, "VP", L.FormaCapitaleAmmontareErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 879, "DA", L.FormaCapitaleAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 880, "CF", L.FormaCapitaleCodiceFiscaleSostituto);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 881, "NP", L.FormaCapitaleCasella478);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 882, "NP", L.FormaCapitaleTFRDestinatoFondo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A83", "NP", L.FormaCapitale2001AnniContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B83", "N2", L.FormaCapitale2001MesiContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 884, "VP", L.FormaCapitale2001AmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 885, "AN", L.FormaCapitale2001AmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 886, "VP", L.FormaCapitale2001AmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 887, "DA", L.FormaCapitale2001AnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 888, "VP", L.FormaCapitale2001RedditiGiaAssoggettati);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 889, "CB", L.FormaCapitale2001VecchiIscritti);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 890, "VP", L.FormaCapitaleRetribuzioneBiennio);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 891, "PC", L.FormaCapitaleAliquota);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 892, "VP", L.TFRRapportiCessatiErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 893, "VP", L.TFRRapportiCessatiTotaleImponibile);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 894, "VP", L.TFRDatiRiepilogativiRedditoRiferimento);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 895, "CB", L.TFRDatiRiepilogativiVedereIstruzioni);
                            // A96 to B97 split 896 and 897 differently: the A part takes PC and
                            // the B part takes AN, pairing each Aliquota value with a Clausola
                            // value.
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A96", "PC", L.TFRDatiRiepilogativiAliquota1);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B96", "AN", L.TFRDatiRiepilogativiClausola1);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "A97", "PC", L.TFRDatiRiepilogativiAliquota2);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, "B97", "AN", L.TFRDatiRiepilogativiClausola2);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 898, "VP", L.TFRDatiRiepilogativiRiduzioni);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 899, "VP", L.TFRDatiRiepilogativiTotaleImponibile);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 900, "VP", L.TFRDatiRiepilogativiImpostaComplessiva);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 901, "VP", L.TFRDatiRiepilogativiDetrazioniImposta);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 902, "VP", L.TFRDatiRiepilogativiDetrazioni200308);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 903, "VP", L.TFRDatiRiepilogativiRitenuteAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 904, "VP", L.TFRDatiRiepilogativiRitenAnniPrecSospese);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 905, "VP", L.TFRDatiRiepilogativiRitenute);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 906, "VP", L.TFRDatiRiepilogativiRitenuteSospese);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 907, "VP", L.TFRDatiRiepilogativiImportoTassOrdinaria);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 908, "VP", L.TFRDatiRiepilogativiTassOrdAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 909, "VP", L.TFRDatiRiepilogativiCompensaz332003);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 910, "VP", L.TFRDatiRiepilogativiCompensazPost2007);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 911, "VP", L.TFRDatiRiepilogativiRivalAssoggettate);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 912, "AN", L.DetassazioneTFSCodDetr);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 913, "VP", L.DetassazioneTFSAnno);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 914, "VP", L.DetassazioneTFSTotale);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 915, "CF", L.CodiceFiscaleDipendenteDeceduto);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 916, "CF", L.CodiceFiscaleAventeDiritto);
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 917, "PC", L.QuotaSpettanteIndennitaErogate);
                            // Field 920 is the last DF field written. Numbers 918 and 919 are not
                            // written here.
                            infofloppy("DF", azienda.CodiceFiscale, MAXlddettaglio, PS, 920, "PC", L.ImpostaSostitutivaSaldo);

                            //L770SezioneF

                            if (L.Rigo == 1)
                            {
                                // Notes are attached only to the row with Rigo 1, so each header
                                // carries bridator notes once. A header with no row numbered 1 writes
                                // no notes.
                                int PN = 1;
                                // The header's notes are taken in the order GetDatiStampa returned
                                // them, without sorting. PN gives them consecutive field numbers
                                // from 1 in section DN.
                                foreach (Annotazioni770 R in annotazioni.Where(x => x.IdTestata == a.Id))
                                {
                                    // Only the first 43 notes are written, to fields 1 to 43, and
                                    // later ones are passed over without error. Example: 50 notes
                                    // fill fields 1 to 43 and drop the remaining seven.
                                    if (PN < 44)
                                    {
                                        // Each note's Codice is passed with AN under the same
                                        // module and block PS as the row's other fields.
                                        infofloppy("DN", azienda.CodiceFiscale, MAXlddettaglio, PS, PN, "AN", R.Codice);
                                        // PN advances once per written note, so the note field
                                        // numbers have no gaps.
                                        PN++;
                                    }
                                }
                            }

                            // The row is written once, after all its sections and, for Rigo 1, its
                            // notes. recorddati is what gets written, so every field call for the
                            // row must come before this line.
                            scrivirecord(file770, recorddati);
                            // Clearing the current row and module after the write keeps both null
                            // between rows and after the last row.
                            rigoattuale = null;
                            progressivoattuale = null;
                        } // chiudo il foreach delle righe

                        //L770
                    }
                }
            }
        }
    }
}
