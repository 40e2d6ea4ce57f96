/*
 * Renders the LD detail rows that belong to one header record (Ldtestata770) into PDF pages and
 * appends them to a shared merge document. For each matching Lddettaglio770, in Rigo order, a
 * fresh clone of a template whose name includes AnnoModello is filled by AggiuntiTesto calls, each
 * placing one value at a fixed column and row. NuovaPagina moves later writes onto the next page.
 * Values come from the header, the company, the PercipienteStampa record, the detail itself and
 * two provider lookups. Each finished clone is streamed into the caller's MergePdf, so the merged
 * output grows by one block of pages per detail row.
 */
using Azienda;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Provider;
using Dipendenti;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Data;
using System.Linq;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {

        /// <summary>
        /// Takes the caller's merge document, the header record, the full detail collection, the
        /// company and the PercipienteStampa data, and returns nothing; the only output is what
        /// gets appended to Pdf770. The detail collection may hold rows for other headers, and only
        /// those whose IdTestata matches progressivo.Id are printed. aziendadastampare and
        /// anagraficapercipiente are dereferenced on the first page without null checks, so callers
        /// must pass both non-null. AnnoModello and provider are read from the enclosing class.
        /// </summary>
        private void stampaLD2015(LibreriaPDF.MergePdf Pdf770, Ldtestata770 progressivo, System.Collections.ObjectModel.ObservableCollection<Lddettaglio770> dettagli, Aziende aziendadastampare, PercipienteStampa anagraficapercipiente)
        {
            // A null header ends the method before any clone is created, so Pdf770 is left
            // unchanged. This is the only null guard on the inputs. Passing a null dettagli makes
            // the LINQ Where call below throw ArgumentNullException.
            if (progressivo == null) return;
            // Filters the details to this header and sorts them by Rigo, and that order fixes the
            // order of the page blocks in the merged document. OrderBy is stable, so rows that
            // share a Rigo keep their order from dettagli. If no detail matches, the body never
            // runs and nothing is appended even though the header exists. Each iteration builds,
            // fills and appends its own clone independently.
            foreach (Lddettaglio770 det in dettagli.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
            {
                // Each row starts from bridator own clone, so values from one row never land on another
                // row's pages. The template name combines a fixed prefix with the year, e.g.
                // AnnoModello 2015 gives "QUADROLD2015".
                LibreriaPDF.ClonePdf clonePdf = new LibreriaPDF.ClonePdf("QUADROLD" + AnnoModello.ToString());
                // The header's Progressivo goes into row 10 through scrivalternato with a length
                // of 8, and the company fiscal code beside it uses a length of 16. Every later
                // page writes the same Progressivo through formattavalore with width 4, so the
                // header number passes through two different helpers within one block.
                clonePdf.AggiuntiTesto(24, 10, scrivalternato(progressivo.Progressivo.ToString(), 8));
                clonePdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // The estinto fiscal code is looked up only when the header carries an IdEstinto;
                // when it is null, column 55 of row 12 is left blank. The lookup runs inside the
                // loop, so a header with three detail rows calls GetCodiceFiscaleEstinto three
                // times with the same id.
                if (progressivo.IdEstinto != null)
                {

                    clonePdf.AggiuntiTesto(55, 12, provider.GetCodiceFiscaleEstinto(progressivo.IdEstinto));
                }
                // On this first page the recipient's CodiceFiscale is written as stored, with no
                // null check and no padding. Every later page pads it to 16 characters and skips
                // it when null. Cognome, Nome and Sesso on rows 14 and 17 are also passed as raw
                // strings.
                clonePdf.AggiuntiTesto(17, 14, anagraficapercipiente.CodiceFiscale);
                clonePdf.AggiuntiTesto(35, 14, anagraficapercipiente.Cognome);
                clonePdf.AggiuntiTesto(56, 14, anagraficapercipiente.Nome);
                clonePdf.AggiuntiTesto(16, 17, anagraficapercipiente.Sesso);
                // The birth date string is written only when it is not null. Before it is written,
                // each space in it is replaced by the NUL character '\0'. The replacement is one
                // character for one character, so the length is unchanged. The other birth fields
                // on row 17 are written without any check.
                if (anagraficapercipiente.DataNascita != null) clonePdf.AggiuntiTesto(20, 17, anagraficapercipiente.DataNascita.Replace(' ', '\0'));
                clonePdf.AggiuntiTesto(31, 17, anagraficapercipiente.ComuneNascita);
                clonePdf.AggiuntiTesto(47, 17, anagraficapercipiente.ProvinciaNascita);
                // The header's PrevidenzaComplementare is nullable: null produces an empty string,
                // and otherwise the value's own ToString is written. The second page writes the
                // detail's PrevidenzaComplementare through formattavalore with width 1, so the two
                // boxes read different records.
                clonePdf.AggiuntiTesto(51, 17, progressivo.PrevidenzaComplementare == null ? string.Empty : progressivo.PrevidenzaComplementare.Value.ToString());
                // Formatted here with an explicit pattern rather than through formattavalore. The
                // result is a two-digit day, a two-digit month and a four-digit year separated by
                // single spaces, ten characters in all. A null date writes nothing at column 55.
                // The detail's own DataIscrizioneFondo on page two uses the width-less
                // formattavalore overload instead.
                if (progressivo.DataIscrizioneFondo.HasValue) clonePdf.AggiuntiTesto(55, 17, progressivo.DataIscrizioneFondo.Value.ToString("dd MM yyyy"));
                clonePdf.AggiuntiTesto(66, 17, progressivo.CategorieParticolari);
                // EventiEccezionali is written only when non-null and uses its own ToString.
                // CategorieParticolari beside it is a string passed as stored.
                if (progressivo.EventiEccezionali != null) clonePdf.AggiuntiTesto(70, 17, progressivo.EventiEccezionali.ToString());
                // Rows 20 and 23 carry the same three values, comune, province and ISTAT code,
                // taken from the AnnoPrecedente and AnnoSuccessivo properties at identical columns
                // 19, 55 and 60. The two rows stay aligned only if a column change is made on
                // both.
                clonePdf.AggiuntiTesto(19, 20, anagraficapercipiente.ComuneAnnoPrecedente);
                clonePdf.AggiuntiTesto(55, 20, anagraficapercipiente.ProvAnnoPrecedente);
                clonePdf.AggiuntiTesto(60, 20, anagraficapercipiente.IstatAnnoPrecedente);
                clonePdf.AggiuntiTesto(19, 23, anagraficapercipiente.ComuneAnnoSuccessivo);
                clonePdf.AggiuntiTesto(55, 23, anagraficapercipiente.ProvAnnoSuccessivo);
                clonePdf.AggiuntiTesto(60, 23, anagraficapercipiente.IstatAnnoSuccessivo);
                // formattavalore receives the field width as bridator second argument. Most amounts on
                // this page use 10, day counts use 3 and single-character codes use 1.
                clonePdf.AggiuntiTesto(16, 30, formattavalore(det.RedditiDetrazioni, 10));
                // Single-character codes such as TipoRapporto get width 1, while GiorniDetrazioni
                // and GiorniPensione on row 34 get width 3. Each width is tied to the box at that
                // column, so moving a value to a different box normally means changing its width
                // as well.
                clonePdf.AggiuntiTesto(34, 30, formattavalore(det.TipoRapporto, 1));
                clonePdf.AggiuntiTesto(39, 30, formattavalore(det.RedditiPensione, 10));
                clonePdf.AggiuntiTesto(57, 30, formattavalore(det.RedditiAssimilati, 10));
                clonePdf.AggiuntiTesto(16, 34, formattavalore(det.AssegniConiuge, 10));
                clonePdf.AggiuntiTesto(30, 34, formattavalore(det.GiorniDetrazioni, 3));
                clonePdf.AggiuntiTesto(38, 34, formattavalore(det.GiorniPensione, 3));
                // The two employment dates and swInterruzioneRapporto use the formattavalore
                // overload that takes no width, so their text shape is decided entirely inside
                // that helper. The same overload is used for other dates and flags on the later
                // pages.
                clonePdf.AggiuntiTesto(47, 34, formattavalore(det.DataInizioRapportoLavoro));
                clonePdf.AggiuntiTesto(57, 34, formattavalore(det.DataFineRapportoLavoro));
                clonePdf.AggiuntiTesto(68, 34, formattavalore(det.swInterruzioneRapporto));
                clonePdf.AggiuntiTesto(16, 37, formattavalore(det.RitenuteIrpef, 10));
                clonePdf.AggiuntiTesto(27, 37, formattavalore(det.AddizionaleRegionale, 10));
                clonePdf.AggiuntiTesto(38, 37, formattavalore(det.AddizionaleRegionaleAnnoPrecedente, 10));
                clonePdf.AggiuntiTesto(49, 37, formattavalore(det.AddizionaleRegionaleRapportiCessati, 10));
                clonePdf.AggiuntiTesto(16, 40, formattavalore(det.AddizionaleComunaleSaldoAnnoPrecedente, 10));
                clonePdf.AggiuntiTesto(27, 40, formattavalore(det.AddizionaleComunaleAcconto, 10));
                clonePdf.AggiuntiTesto(38, 40, formattavalore(det.AddizionaleComunaleSaldo, 10));
                clonePdf.AggiuntiTesto(49, 40, formattavalore(det.AddizionaleComunaleRapportiCessati, 10));
                clonePdf.AggiuntiTesto(60, 40, formattavalore(det.AddizionaleComunaleAccontoAnnoSuccessivo, 10));
                clonePdf.AggiuntiTesto(16, 43, formattavalore(det.RitenuteIrpefSospese, 10));
                clonePdf.AggiuntiTesto(27, 43, formattavalore(det.AddizionaleRegionaleSospesa, 10));
                clonePdf.AggiuntiTesto(38, 43, formattavalore(det.AddizionaleRegionaleSospesaPerTrattenute, 10));
                clonePdf.AggiuntiTesto(16, 46, formattavalore(det.AddizionaleComunaleSospesaAcconto, 10));
                clonePdf.AggiuntiTesto(27, 46, formattavalore(det.AddizionaleComunaleSospesaSaldo, 10));
                clonePdf.AggiuntiTesto(38, 46, formattavalore(det.AddizionaleComunaleSospesaTratSaldo, 10));
                clonePdf.AggiuntiTesto(53, 46, formattavalore(det.AddizionaleComunaleSospesaTratAcconto, 10));
                clonePdf.AggiuntiTesto(16, 49, formattavalore(det.PrimoAccontoIrpef, 10));
                clonePdf.AggiuntiTesto(27, 49, formattavalore(det.SecondoAccontoIrpef, 10));
                clonePdf.AggiuntiTesto(38, 49, formattavalore(det.AccontoAddizionaleComunale, 10));
                clonePdf.AggiuntiTesto(49, 49, formattavalore(det.CedolareSeccaPrimaRataAcconto, 10));
                clonePdf.AggiuntiTesto(60, 49, formattavalore(det.CedolareSeccaSecondaRataAcconto, 10));
                clonePdf.AggiuntiTesto(16, 52, formattavalore(det.AccontiSospesi, 10));
                clonePdf.AggiuntiTesto(27, 52, formattavalore(det.AccontoAddizionaleComunaleSospeso, 10));
                clonePdf.AggiuntiTesto(38, 52, formattavalore(det.CedolareSeccaAccontiSospesi, 10));
                clonePdf.AggiuntiTesto(16, 54, formattavalore(det.AssistenzaFiscaleSospesaSaldo, 10));
                clonePdf.AggiuntiTesto(27, 54, formattavalore(det.AssistenzaFiscaleSospesaRegionale, 10));
                clonePdf.AggiuntiTesto(38, 54, formattavalore(det.AssistenzaFiscaleSospesaComunale, 10));
                clonePdf.AggiuntiTesto(49, 54, formattavalore(det.AssistenzaFiscaleSospesaTassazioneSep, 10));
                clonePdf.AggiuntiTesto(60, 54, formattavalore(det.ImpostaSostitutiva, 10));
                clonePdf.AggiuntiTesto(16, 56, formattavalore(det.AssistenzaFiscaleSospesaCedolareLocaz, 10));
                clonePdf.AggiuntiTesto(27, 56, formattavalore(det.AssistenzaFiscaleSospesaContribSolid, 10));
                clonePdf.AggiuntiTesto(16, 59, formattavalore(det.PrimoAccontoIrpefConiuge, 10));
                clonePdf.AggiuntiTesto(27, 59, formattavalore(det.SecondoAccontoIrpefConiuge, 10));
                clonePdf.AggiuntiTesto(38, 59, formattavalore(det.AccontoAddizionaleComunaleConiuge, 10));
                clonePdf.AggiuntiTesto(49, 59, formattavalore(det.CedolareSeccaPrimaRataAccontoConiuge, 10));
                clonePdf.AggiuntiTesto(60, 59, formattavalore(det.CedolareSeccaSecondaRataAccontoConiuge, 10));
                clonePdf.AggiuntiTesto(16, 62, formattavalore(det.AccontiSospesiConiuge, 10));
                clonePdf.AggiuntiTesto(27, 62, formattavalore(det.AccontoAddizionaleComunaleSospesoConiuge, 10));
                clonePdf.AggiuntiTesto(38, 62, formattavalore(det.CedolareSeccaAccontiSospesiConiuge, 10));
                clonePdf.AggiuntiTesto(16, 65, formattavalore(det.CreditoIrpefNonRimborsato, 10));
                clonePdf.AggiuntiTesto(27, 65, formattavalore(det.CreditoRegionaleNonRimborsato, 10));
                clonePdf.AggiuntiTesto(38, 65, formattavalore(det.CreditoComunaleNonRimborsato, 10));
                clonePdf.AggiuntiTesto(49, 65, formattavalore(det.CreditoCedolareNonRimborsato, 10));
                // Everything written after this call lands on the second page of the clone, and
                // row numbers restart near the top of that page. Each iteration calls NuovaPagina
                // six times, which splits one detail row into seven page sections. Adding or
                // removing a call shifts every following section onto a different template page.
                clonePdf.NuovaPagina();
                // Each page after the first repeats the recipient's CodiceFiscale at row 3, padded
                // on the left to 16 characters, and skips it when it is null. An 11-character code
                // therefore gets five leading spaces, which right-aligns it in the 16-character
                // field. This two-line header is repeated unchanged at the top of all six later
                // pages.
                if (anagraficapercipiente.CodiceFiscale != null) clonePdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                clonePdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                clonePdf.AggiuntiTesto(17, 6, formattavalore(det.CreditoIrpefNonRimborsatoConiuge, 10));
                clonePdf.AggiuntiTesto(28, 6, formattavalore(det.CreditoRegionaleNonRimborsatoConiuge, 10));
                clonePdf.AggiuntiTesto(39, 6, formattavalore(det.CreditoComunaleNonRimborsatoConiuge, 10));
                clonePdf.AggiuntiTesto(50, 6, formattavalore(det.CreditoCedolareNonRimborsatoConiuge, 10));
                // The six onere slots are laid out as code/amount pairs, three per row, at columns
                // 18/20, 32/35 and 47/50. Each code gets width 1 and each amount width 10.
                // CodiceOnere4 to 6 use the same columns as 1 to 3, two rows lower on row 10.
                clonePdf.AggiuntiTesto(18, 8, formattavalore(det.CodiceOnere1, 1));
                clonePdf.AggiuntiTesto(20, 8, formattavalore(det.ImportoOnere1, 10));
                clonePdf.AggiuntiTesto(32, 8, formattavalore(det.CodiceOnere2, 1));
                clonePdf.AggiuntiTesto(35, 8, formattavalore(det.ImportoOnere2, 10));
                clonePdf.AggiuntiTesto(47, 8, formattavalore(det.CodiceOnere3, 1));
                clonePdf.AggiuntiTesto(50, 8, formattavalore(det.ImportoOnere3, 10));
                clonePdf.AggiuntiTesto(18, 10, formattavalore(det.CodiceOnere4, 1));
                clonePdf.AggiuntiTesto(20, 10, formattavalore(det.ImportoOnere4, 10));
                clonePdf.AggiuntiTesto(32, 10, formattavalore(det.CodiceOnere5, 1));
                clonePdf.AggiuntiTesto(35, 10, formattavalore(det.ImportoOnere5, 10));
                clonePdf.AggiuntiTesto(47, 10, formattavalore(det.CodiceOnere6, 1));
                clonePdf.AggiuntiTesto(50, 10, formattavalore(det.ImportoOnere6, 10));
                // Rows 12 to 20 form a four-column grid at 17, 32, 46 and 60, and every value in
                // it is passed with width 10. This includes CodiceEstero and AnnoRedditoEstero on
                // row 18, which go through the same call as the amounts.
                clonePdf.AggiuntiTesto(17, 12, formattavalore(det.ImpostaLorda, 10));
                clonePdf.AggiuntiTesto(32, 12, formattavalore(det.DetrazioniFamiliari, 10));
                clonePdf.AggiuntiTesto(46, 12, formattavalore(det.DetrazioniFamiglieNumerose, 10));
                clonePdf.AggiuntiTesto(60, 12, formattavalore(det.CreditoFamiglieNumerose, 10));
                clonePdf.AggiuntiTesto(17, 14, formattavalore(det.CreditoFamiglieNumeroseNonRiconosciuto, 10));
                clonePdf.AggiuntiTesto(32, 14, formattavalore(det.CreditoFamiglieNumeroseRecuperato, 10));
                clonePdf.AggiuntiTesto(46, 14, formattavalore(det.DetrazioniLavoroDipendente, 10));
                clonePdf.AggiuntiTesto(60, 14, formattavalore(det.DetrazioniOneri, 10));
                clonePdf.AggiuntiTesto(17, 16, formattavalore(det.DetrazioniCanoniLocazione, 10));
                clonePdf.AggiuntiTesto(32, 16, formattavalore(det.CreditoPerCanoni, 10));
                clonePdf.AggiuntiTesto(46, 16, formattavalore(det.CreditoPerCanoniNonRiconosciuto, 10));
                clonePdf.AggiuntiTesto(60, 16, formattavalore(det.CreditoPerCanoniRecuperato, 10));
                clonePdf.AggiuntiTesto(17, 18, formattavalore(det.TotaleDetrazioni, 10));
                clonePdf.AggiuntiTesto(32, 18, formattavalore(det.CreditoImpostaEstero, 10));
                clonePdf.AggiuntiTesto(46, 18, formattavalore(det.CodiceEstero, 10));
                clonePdf.AggiuntiTesto(60, 18, formattavalore(det.AnnoRedditoEstero, 10));
                clonePdf.AggiuntiTesto(17, 20, formattavalore(det.RedditoEstero, 10));
                clonePdf.AggiuntiTesto(32, 20, formattavalore(det.ImpostaEstero, 10));
                // Row 23 holds two groups, each made of a one-character bonus code followed by its
                // erogato, non erogato and recuperato amounts. CodiceBonus starts at column 17 and
                // CodiceBonusAltro at column 56. The Altro group runs over onto row 25, where
                // CodiceFiscaleBonusAltro is written as a plain string.
                clonePdf.AggiuntiTesto(17, 23, formattavalore(det.CodiceBonus, 1));
                clonePdf.AggiuntiTesto(20, 23, formattavalore(det.BonusErogato, 10));
                clonePdf.AggiuntiTesto(31, 23, formattavalore(det.BonusNonErogato, 10));
                clonePdf.AggiuntiTesto(43, 23, formattavalore(det.BonusRecuperato, 10));
                clonePdf.AggiuntiTesto(56, 23, formattavalore(det.CodiceBonusAltro, 1));
                clonePdf.AggiuntiTesto(58, 23, formattavalore(det.BonusErogatoAltro, 10));
                clonePdf.AggiuntiTesto(16, 25, formattavalore(det.BonusNonErogatoAltro, 10));
                clonePdf.AggiuntiTesto(28, 25, formattavalore(det.BonusRecuperatoAltro, 10));
                clonePdf.AggiuntiTesto(43, 25, det.CodiceFiscaleBonusAltro);
                // These are the detail's PrevidenzaComplementare (width 1) and the detail's
                // DataIscrizioneFondo (width-less overload). They are not the header values
                // written with their own formatting on page one.
                clonePdf.AggiuntiTesto(17, 28, formattavalore(det.PrevidenzaComplementare, 1));
                clonePdf.AggiuntiTesto(21, 28, formattavalore(det.ContibutiPrevCompEsclPunti1e2, 10));
                clonePdf.AggiuntiTesto(35, 28, formattavalore(det.ContibutiPrevCompNonEsclPunti1e2, 10));
                clonePdf.AggiuntiTesto(49, 28, formattavalore(det.TFRDestinatoAFondo, 10));
                clonePdf.AggiuntiTesto(61, 28, formattavalore(det.DataIscrizioneFondo));
                clonePdf.AggiuntiTesto(17, 32, formattavalore(det.ContibutiPrevCompPrimaOccupazAnno, 10));
                clonePdf.AggiuntiTesto(30, 32, formattavalore(det.ContibutiPrevCompEccedenti, 10));
                clonePdf.AggiuntiTesto(43, 32, formattavalore(det.ContibutiPrevCompPrimaOccupazTotale, 10));
                clonePdf.AggiuntiTesto(56, 32, formattavalore(det.Differenziale, 10));
                // AnniResidui is the only two-digit box on row 32. The other four boxes on that
                // row are width-10 amounts at columns 17, 30, 43 and 56.
                clonePdf.AggiuntiTesto(68, 32, formattavalore(det.AnniResidui, 2));
                clonePdf.AggiuntiTesto(17, 35, formattavalore(det.PrevCompFamiliariACarico, 10));
                clonePdf.AggiuntiTesto(30, 35, formattavalore(det.PrevCompFamiliariACaricoDedotti, 10));
                clonePdf.AggiuntiTesto(43, 35, formattavalore(det.PrevCompFamiliariACaricoNonDedotti, 10));
                // Fiscal codes in the body of this page, CodiceFiscFamiliareACarico,
                // CodiceFiscaleEnti and TitoloImpostaCodiceFiscale, are written as raw strings
                // without padding. The recipient's code in the page header is padded to 16.
                clonePdf.AggiuntiTesto(56, 35, det.CodiceFiscFamiliareACarico);
                clonePdf.AggiuntiTesto(17, 38, formattavalore(det.TotaleOneriEsclusiPunti1e2, 10));
                clonePdf.AggiuntiTesto(30, 38, formattavalore(det.TotaleOneriNoEsclusiPunti1e2, 10));
                clonePdf.AggiuntiTesto(43, 38, formattavalore(det.ContributiEntiAssistenzialiDedotti, 10));
                clonePdf.AggiuntiTesto(56, 38, formattavalore(det.ContributiEntiAssistenzialiNonDedotti, 10));
                clonePdf.AggiuntiTesto(17, 40, det.CodiceFiscaleEnti);
                clonePdf.AggiuntiTesto(34, 40, formattavalore(det.AssicurazioniSanitarie));
                // Row 43 passes its amounts with width 7 and row 45 with width 9. Day counts on
                // these rows (GiorniMarittimi, PeriodoPensione) keep width 3, and
                // AnnoBonusStockOption uses width 4. RedditiEsentiCodice is placed between them as
                // a raw string.
                clonePdf.AggiuntiTesto(16, 43, formattavalore(det.ContributoSolidarieta, 7));
                clonePdf.AggiuntiTesto(25, 43, formattavalore(det.ContributoSolidarietaSospeso, 7));
                clonePdf.AggiuntiTesto(34, 43, formattavalore(det.ContrTrattPensRedditoNetto, 7));
                clonePdf.AggiuntiTesto(44, 43, formattavalore(det.ContrTrattPensTrattenuto, 7));
                clonePdf.AggiuntiTesto(54, 43, formattavalore(det.ContrTrattPensFrontalieri, 7));
                clonePdf.AggiuntiTesto(67, 43, formattavalore(det.GiorniMarittimi, 3));
                clonePdf.AggiuntiTesto(18, 45, formattavalore(det.AltriRedditi, 9));
                clonePdf.AggiuntiTesto(29, 45, formattavalore(det.AbitazionePrincipale, 9));
                clonePdf.AggiuntiTesto(40, 45, formattavalore(det.PeriodoPensione, 3));
                clonePdf.AggiuntiTesto(46, 45, det.RedditiEsentiCodice);
                clonePdf.AggiuntiTesto(48, 45, formattavalore(det.RedditiEsenti, 9));
                clonePdf.AggiuntiTesto(57, 45, formattavalore(det.AnnoBonusStockOption, 4));
                clonePdf.AggiuntiTesto(62, 45, formattavalore(det.EccedenzaBonusStockOption, 9));
                clonePdf.AggiuntiTesto(17, 49, formattavalore(det.IrpefPost2802AnnoPrec, 10));
                clonePdf.AggiuntiTesto(31, 49, formattavalore(det.IrpefPost2802, 10));
                clonePdf.AggiuntiTesto(43, 49, formattavalore(det.IrpefDaVersare, 10));
                // ApplicazioneMaggioreRitenuta and, on row 52, IncrementoProdVedereIstruzioni use
                // the width-less overload. CasiParticolari next to it is passed unformatted.
                clonePdf.AggiuntiTesto(58, 49, formattavalore(det.ApplicazioneMaggioreRitenuta));
                clonePdf.AggiuntiTesto(64, 49, det.CasiParticolari);
                clonePdf.AggiuntiTesto(17, 52, formattavalore(det.IncrementoProdTotaleRedditi, 10));
                clonePdf.AggiuntiTesto(29, 52, formattavalore(det.IncrementoProdTotaleRitenute, 10));
                clonePdf.AggiuntiTesto(42, 52, formattavalore(det.IncrementoProdRitenuteSospese, 10));
                clonePdf.AggiuntiTesto(55, 52, formattavalore(det.IncrementoProdVedereIstruzioni));
                clonePdf.AggiuntiTesto(61, 52, formattavalore(det.IncrementoProdRedditiNonImponibili, 10));
                clonePdf.AggiuntiTesto(17, 55, formattavalore(det.TitoloImpostaTotaleRedditi, 10));
                clonePdf.AggiuntiTesto(31, 55, formattavalore(det.TitoloImpostaTotaleRitenute, 10));
                clonePdf.AggiuntiTesto(47, 55, formattavalore(det.TitoloImpostaTotaleIrpefSospesa, 10));
                // Row 58 starts with a one-character causale. TitoloImpostaTitolo sits between two
                // amounts as a raw string. The partecipazione years and months at columns 62 and
                // 65 each use width 2, and TitoloImpostaAliquota on row 60 uses width 6.
                clonePdf.AggiuntiTesto(17, 58, formattavalore(det.TitoloImpostaCausale, 1));
                clonePdf.AggiuntiTesto(21, 58, formattavalore(det.TitoloImpostaRedditiAltro, 10));
                clonePdf.AggiuntiTesto(34, 58, det.TitoloImpostaTitolo);
                clonePdf.AggiuntiTesto(38, 58, formattavalore(det.TitoloImpostaRitenuteAltro, 10));
                clonePdf.AggiuntiTesto(50, 58, formattavalore(det.TitoloImpostaRitenuteSospeseAltro, 10));
                clonePdf.AggiuntiTesto(62, 58, formattavalore(det.TitoloImpostaAnniPartecipazione, 2));
                clonePdf.AggiuntiTesto(65, 58, formattavalore(det.TitoloImpostaMesiPartecipazione, 2));
                clonePdf.AggiuntiTesto(17, 60, formattavalore(det.TitoloImpostaAliquota, 6));
                clonePdf.AggiuntiTesto(21, 60, formattavalore(det.TitoloImpostaAnticReintegrate, 10));
                clonePdf.AggiuntiTesto(34, 60, det.TitoloImpostaCodiceFiscale);
                // The LSU block fills rows 63 and 65 of this page. The same six LSU values with
                // the Altro suffix appear again on the next page, on rows 31 and 34, at slightly
                // different columns.
                clonePdf.AggiuntiTesto(17, 63, formattavalore(det.LSUQuotaEsente, 10));
                clonePdf.AggiuntiTesto(31, 63, formattavalore(det.LSUQuotaImponibile, 10));
                clonePdf.AggiuntiTesto(47, 63, formattavalore(det.LSURitenuteIrpef, 10));
                clonePdf.AggiuntiTesto(60, 63, formattavalore(det.LSUAddizionaleRegionale, 10));
                clonePdf.AggiuntiTesto(17, 65, formattavalore(det.LSUIrpefSospesa, 10));
                clonePdf.AggiuntiTesto(31, 65, formattavalore(det.LSUAddizionaleRegionaleSospesa, 10));
                // Third page: separate taxation, income handed over from another party, the TFR
                // block and the TFR 2000 indemnity block. It opens with the same two header values
                // as the second page.
                clonePdf.NuovaPagina();
                if (anagraficapercipiente.CodiceFiscale != null) clonePdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                clonePdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                clonePdf.AggiuntiTesto(17, 8, formattavalore(det.TassSeparataCompensiDetrazioni, 10));
                clonePdf.AggiuntiTesto(32, 8, formattavalore(det.TassSeparataCompensiNoDetrazioni, 10));
                clonePdf.AggiuntiTesto(46, 8, formattavalore(det.TassSeparataRitenute, 10));
                clonePdf.AggiuntiTesto(60, 8, formattavalore(det.TassSeparataRitenuteSospese, 10));
                // TassSeparataAnnoSuccessione and TassSeparataPeriodoImpostaAltro are years passed
                // with width 4 among width-10 amounts. TassSeparataCodiceFiscaleAltro on row 13 is
                // a raw string.
                clonePdf.AggiuntiTesto(17, 11, formattavalore(det.TassSeparataAnnoSuccessione, 4));
                clonePdf.AggiuntiTesto(32, 11, formattavalore(det.TassSeparataCompensiAltroDetrazioni, 10));
                clonePdf.AggiuntiTesto(46, 11, formattavalore(det.TassSeparataCompensiAltroNoDetrazioni, 10));
                clonePdf.AggiuntiTesto(60, 11, formattavalore(det.TassSeparataRitentuteAltro, 10));
                clonePdf.AggiuntiTesto(17, 13, formattavalore(det.TassSeparataRitentuteAltroSospese, 10));
                clonePdf.AggiuntiTesto(32, 13, formattavalore(det.TassSeparataDetrazioniAltro, 10));
                clonePdf.AggiuntiTesto(45, 13, formattavalore(det.TassSeparataPeriodoImpostaAltro, 4));
                clonePdf.AggiuntiTesto(55, 13, det.TassSeparataCodiceFiscaleAltro);
                clonePdf.AggiuntiTesto(17, 17, formattavalore(det.RedditoCompresoPunto1, 10));
                clonePdf.AggiuntiTesto(32, 17, formattavalore(det.RedditoCompresoPunto3, 10));
                clonePdf.AggiuntiTesto(46, 17, formattavalore(det.RedditoCompresoPunto4, 10));
                clonePdf.AggiuntiTesto(60, 17, formattavalore(det.RedditoCompresoPunto5, 10));
                // CodiceFiscaleAltro, TipoPassaggio and TipoReddito are strings written as stored.
                // The amounts that follow on rows 19 to 28 use width 10, apart from the
                // IncrementoProdVedereIstruzioniAltro flag, which uses the width-less overload.
                clonePdf.AggiuntiTesto(18, 19, det.CodiceFiscaleAltro);
                clonePdf.AggiuntiTesto(44, 19, det.TipoPassaggio);
                clonePdf.AggiuntiTesto(46, 19, det.TipoReddito);
                clonePdf.AggiuntiTesto(49, 19, formattavalore(det.RedditoConguagliato, 10));
                clonePdf.AggiuntiTesto(60, 19, formattavalore(det.RedditoConguagliato3, 10));
                clonePdf.AggiuntiTesto(17, 21, formattavalore(det.RedditoConguagliato4, 10));
                clonePdf.AggiuntiTesto(32, 21, formattavalore(det.RedditoConguagliato5, 10));
                clonePdf.AggiuntiTesto(46, 21, formattavalore(det.StraordinarioConguagliato, 10));
                clonePdf.AggiuntiTesto(60, 21, formattavalore(det.RitenuteAltro, 10));
                clonePdf.AggiuntiTesto(17, 23, formattavalore(det.ImpostaSostitutivaAltro, 10));
                clonePdf.AggiuntiTesto(32, 23, formattavalore(det.AddizionaleRegionaleAltro, 10));
                clonePdf.AggiuntiTesto(46, 23, formattavalore(det.AddizionaleComunaleAccontoAltro, 10));
                clonePdf.AggiuntiTesto(60, 23, formattavalore(det.AddizionaleComunaleSaldoAltro, 10));
                clonePdf.AggiuntiTesto(17, 25, formattavalore(det.RitenuteSospeseAltro, 10));
                clonePdf.AggiuntiTesto(28, 25, formattavalore(det.ImpostaSostitutivaSospesaAltro, 10));
                clonePdf.AggiuntiTesto(39, 25, formattavalore(det.AddizionaleRegionaleSospesaAltro, 10));
                clonePdf.AggiuntiTesto(49, 25, formattavalore(det.AddizionaleComunaleSospesaAltro, 10));
                clonePdf.AggiuntiTesto(60, 25, formattavalore(det.AddizionaleComunaleAccontoSospesaAltro, 10));
                clonePdf.AggiuntiTesto(17, 28, formattavalore(det.IncrementoProdRedditiAltro, 10));
                clonePdf.AggiuntiTesto(28, 28, formattavalore(det.IncrementoProdRitenuteAltro, 10));
                clonePdf.AggiuntiTesto(39, 28, formattavalore(det.IncrementoProdRitenuteSospeseAltro, 10));
                clonePdf.AggiuntiTesto(54, 28, formattavalore(det.IncrementoProdVedereIstruzioniAltro));
                clonePdf.AggiuntiTesto(60, 28, formattavalore(det.IncrementoProdRedditiNonImpAltro, 10));
                clonePdf.AggiuntiTesto(17, 31, formattavalore(det.LSUQuotaEsenteAltro, 10));
                clonePdf.AggiuntiTesto(32, 31, formattavalore(det.LSUQuotaImponibileAltro, 10));
                clonePdf.AggiuntiTesto(46, 31, formattavalore(det.LSURitenuteIrpefAltro, 10));
                clonePdf.AggiuntiTesto(60, 31, formattavalore(det.LSUAddizionaleRegionaleAltro, 10));
                clonePdf.AggiuntiTesto(17, 34, formattavalore(det.LSUIrpefSospesaAltro, 10));
                clonePdf.AggiuntiTesto(28, 34, formattavalore(det.LSUAddizionaleRegionaleSospesaAltro, 10));
                // The TFR grid on rows 39 to 43 uses width 10 throughout. Its first column is 17
                // and its last is 60. Rows 39 and 41 differ at the third column, 37 against 39.
                clonePdf.AggiuntiTesto(17, 39, formattavalore(det.TFRSommeAnno, 10));
                clonePdf.AggiuntiTesto(28, 39, formattavalore(det.TFRAccontiAnno, 10));
                clonePdf.AggiuntiTesto(37, 39, formattavalore(det.TFRDetrazioniAnno, 10));
                clonePdf.AggiuntiTesto(49, 39, formattavalore(det.TFRRitenuteAnno, 10));
                clonePdf.AggiuntiTesto(60, 39, formattavalore(det.TFRRitenuteSospeseAnno, 10));
                clonePdf.AggiuntiTesto(17, 41, formattavalore(det.TFRRitenuteAnniPrecedenti, 10));
                clonePdf.AggiuntiTesto(28, 41, formattavalore(det.TFRRitenuteAnniPrecedentiSospese, 10));
                clonePdf.AggiuntiTesto(39, 41, formattavalore(det.TFRQuoteSpettanti2122, 10));
                clonePdf.AggiuntiTesto(49, 41, formattavalore(det.TFRAccantonamentoAl2000, 10));
                clonePdf.AggiuntiTesto(60, 41, formattavalore(det.TFRAccantonamentoDal2001, 10));
                clonePdf.AggiuntiTesto(17, 43, formattavalore(det.TFRVersatoAlFondoAl2000, 10));
                clonePdf.AggiuntiTesto(28, 43, formattavalore(det.TFRVersatoAlFondoDal2001, 10));
                clonePdf.AggiuntiTesto(39, 43, formattavalore(det.TFRVersatoAlFondoDal2007, 10));
                // The two TFR employment dates use the width-less overload, as the employment
                // dates on the first page do. TFRGiorniSospensione keeps the day-count width of 3.
                clonePdf.AggiuntiTesto(17, 47, formattavalore(det.TFRDataInizioRapportoLavoro));
                clonePdf.AggiuntiTesto(28, 47, formattavalore(det.TFRDataCessazioneRapportoLavoro));
                clonePdf.AggiuntiTesto(38, 47, formattavalore(det.TFRQuotaEccedente, 10));
                clonePdf.AggiuntiTesto(50, 47, formattavalore(det.TFRGiorniSospensione, 3));
                // Some fields take three extra AggiuntiTesto arguments, 4, 0F and false. They are
                // repeated identically on the month boxes of rows 51 and 60, so a change to one
                // box should be matched in bridator twin.
                clonePdf.AggiuntiTesto(55, 47, formattavalore(det.TFRswTempoDeterminato), 4, 0F, false);
                clonePdf.AggiuntiTesto(58, 47, det.TFRCodiceFiscaleOperazioniStraordinarie);
                // On row 51, each years box sits two columns to the left of its months box (17/19,
                // 23/25, 30/32), and every value gets width 2. Only the month boxes at 19 and 25
                // and the tipo rata box at 57 carry the extra 4, 0F, false arguments. The
                // part-time months box at 32 does not.
                clonePdf.AggiuntiTesto(17, 51, formattavalore(det.TFRAnniCommisurazione, 2));
                clonePdf.AggiuntiTesto(19, 51, formattavalore(det.TFRMesiCommisurazione, 2), 4, 0F, false);
                clonePdf.AggiuntiTesto(23, 51, formattavalore(det.TFRAnnoConvenzionale, 2));
                clonePdf.AggiuntiTesto(25, 51, formattavalore(det.TFRMesiConvenzionale, 2), 4, 0F, false);
                clonePdf.AggiuntiTesto(30, 51, formattavalore(det.TFRAnniPartTime, 2));
                clonePdf.AggiuntiTesto(32, 51, formattavalore(det.TFRMesiPartTime, 2));
                // The part-time percentage uses width 6 here and on row 60.
                // TFRTitoloIndennitaEquipollenteErogata and TFRAltreIndennitaErogateTitolo are
                // written as plain strings between formatted values.
                clonePdf.AggiuntiTesto(35, 51, formattavalore(det.TFRPercentualePartTime, 6));
                clonePdf.AggiuntiTesto(40, 51, formattavalore(det.TFRIndennitaEquipollenteErogata, 10));
                clonePdf.AggiuntiTesto(52, 51, det.TFRTitoloIndennitaEquipollenteErogata);
                clonePdf.AggiuntiTesto(55, 51, formattavalore(det.TFRIndennitaEquipollenteRata, 2));
                clonePdf.AggiuntiTesto(57, 51, formattavalore(det.TFRIndennitaEquipollenteTipoRata, 2), 4, 0F, false);
                clonePdf.AggiuntiTesto(61, 51, formattavalore(det.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                clonePdf.AggiuntiTesto(17, 55, formattavalore(det.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                clonePdf.AggiuntiTesto(21, 55, formattavalore(det.TFRAltreIndennitaErogate, 10));
                clonePdf.AggiuntiTesto(34, 55, det.TFRAltreIndennitaErogateTitolo);
                clonePdf.AggiuntiTesto(37, 55, formattavalore(det.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                clonePdf.AggiuntiTesto(43, 55, formattavalore(det.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                clonePdf.AggiuntiTesto(54, 55, formattavalore(det.TFRAltreIndennitaCodFiscaleSostituto, 2));
                // Row 60 repeats row 51's layout for the TFR2000 indemnity. The years/months pairs
                // at 17/19, 23/25 and 30/32 and the percentage at 35 keep the same columns and
                // widths, and the two month boxes carry the same extra arguments. Unlike row 51,
                // the tipo rata at 67 is written without them.
                clonePdf.AggiuntiTesto(17, 60, formattavalore(det.TFR2000IndEquipAnniCommisurazione, 2));
                clonePdf.AggiuntiTesto(19, 60, formattavalore(det.TFR2000IndEquipMesiCommisurazione, 2), 4, 0F, false);
                clonePdf.AggiuntiTesto(23, 60, formattavalore(det.TFR2000IndEquipAnniConvenzionali, 2));
                clonePdf.AggiuntiTesto(25, 60, formattavalore(det.TFR2000IndEquipMesiConvenzionali, 2), 4, 0F, false);
                clonePdf.AggiuntiTesto(30, 60, formattavalore(det.TFR2000IndEquipAnniPartTime, 2));
                clonePdf.AggiuntiTesto(32, 60, formattavalore(det.TFR2000IndEquipMesiiPartTime, 2));
                clonePdf.AggiuntiTesto(35, 60, formattavalore(det.TFR2000IndEquipPercentualePartTime, 6));
                clonePdf.AggiuntiTesto(40, 60, formattavalore(det.TFR2000IndEquipAmmontareMaturato, 10));
                clonePdf.AggiuntiTesto(53, 60, formattavalore(det.TFR2000IndEquipAmmontareErogato, 10));
                clonePdf.AggiuntiTesto(63, 60, det.TFR2000IndEquipAmmontareErogatoTitolo);
                clonePdf.AggiuntiTesto(65, 60, formattavalore(det.TFR2000IndEquipRata, 2));
                clonePdf.AggiuntiTesto(67, 60, formattavalore(det.TFR2000IndEquipTipoRata, 2));
                // Rows 63 and 67 mix width-10 amounts with width-4 years of last payment.
                // TFR2000AltreIndenAmmontareErogatoTitolo is a raw string.
                clonePdf.AggiuntiTesto(17, 63, formattavalore(det.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                clonePdf.AggiuntiTesto(30, 63, formattavalore(det.TFR2000IndEquipAnnoUltimaErogazione, 4));
                clonePdf.AggiuntiTesto(37, 63, formattavalore(det.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                clonePdf.AggiuntiTesto(45, 63, formattavalore(det.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                clonePdf.AggiuntiTesto(53, 63, formattavalore(det.TFR2000IndEquipRiduzioniFondo, 10));
                clonePdf.AggiuntiTesto(17, 67, formattavalore(det.TFR2000AltreIndenAmmontareErogato, 10));
                clonePdf.AggiuntiTesto(28, 67, det.TFR2000AltreIndenAmmontareErogatoTitolo);
                clonePdf.AggiuntiTesto(32, 67, formattavalore(det.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                clonePdf.AggiuntiTesto(43, 67, formattavalore(det.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                clonePdf.AggiuntiTesto(49, 67, formattavalore(det.TFR2000AltreIndenCodFiscSostituto, 10));
                // Fourth page: TFR 2001 data, the FormaCapitale payment blocks and the TFR summary
                // figures. From this page on, amounts are passed with width 8 rather than the 10
                // used on most of the first three pages.
                clonePdf.NuovaPagina();
                if (anagraficapercipiente.CodiceFiscale != null) clonePdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                clonePdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                // TFR2001DatoreLavoro and TFR2001FondoTesoreria use the width-less overload. The
                // employer's fiscal code beside them is padded to 16 characters and skipped when
                // null, the same treatment the page header gives the recipient's code.
                clonePdf.AggiuntiTesto(17, 8, formattavalore(det.TFR2001DatoreLavoro));
                clonePdf.AggiuntiTesto(23, 8, formattavalore(det.TFR2001FondoTesoreria));
                if (det.TFR2001CFDatoreLavoro != null) clonePdf.AggiuntiTesto(32, 8, det.TFR2001CFDatoreLavoro.PadLeft(16));
                // On row 11 the years/months pairs sit at 17/19, 26/29 and 36/39, and none of them
                // carries the extra AggiuntiTesto arguments. The part-time percentage gets width 5
                // here, against 6 on the previous page.
                clonePdf.AggiuntiTesto(17, 11, formattavalore(det.TFR2001IndEquipAnniCommisurazione, 2));
                clonePdf.AggiuntiTesto(19, 11, formattavalore(det.TFR2001IndEquipMesiCommisurazione, 2));
                clonePdf.AggiuntiTesto(26, 11, formattavalore(det.TFR2001IndEquipAnniConvenzionali, 2));
                clonePdf.AggiuntiTesto(29, 11, formattavalore(det.TFR2001IndEquipMesiiConvenzionali, 2));
                clonePdf.AggiuntiTesto(36, 11, formattavalore(det.TFR2001IndEquipAnniPartTime, 2));
                clonePdf.AggiuntiTesto(39, 11, formattavalore(det.TFR2001IndEquipMesiPartTime, 2));
                clonePdf.AggiuntiTesto(42, 11, formattavalore(det.TFR2001IndEquipPercentualePartTime, 5));
                clonePdf.AggiuntiTesto(52, 11, formattavalore(det.TFR2001IndEquipImportoMaturato, 8));
                clonePdf.AggiuntiTesto(62, 11, formattavalore(det.TFR2001IndEquipAmmontareErogato, 8));
                clonePdf.AggiuntiTesto(17, 14, det.TFR2001IndEquipAmmontareErogatoTitolo);
                clonePdf.AggiuntiTesto(20, 14, formattavalore(det.TFR2001IndEquipAmmontareErogRata, 1));
                clonePdf.AggiuntiTesto(22, 14, formattavalore(det.TFR2001IndEquipAmmontareErogTipoRata, 1));
                clonePdf.AggiuntiTesto(29, 14, formattavalore(det.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                clonePdf.AggiuntiTesto(52, 14, formattavalore(det.TFR2001IndEquipAnnoUltimaErogazione, 4));
                clonePdf.AggiuntiTesto(62, 14, formattavalore(det.TFR2001IndEquipAmmontareDestinatoFondo, 8));
                clonePdf.AggiuntiTesto(18, 18, formattavalore(det.TFR2001AltreIndenAmmontareErogato, 8));
                clonePdf.AggiuntiTesto(28, 18, det.TFR2001AltreIndenAmmontareErogatoTitoli);
                clonePdf.AggiuntiTesto(32, 18, formattavalore(det.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                clonePdf.AggiuntiTesto(42, 18, formattavalore(det.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                clonePdf.AggiuntiTesto(54, 18, det.TFR2001IncentivoEsodoCodFiscSostituto);
                // The FormaCapitale block passes FormaCapitaleNaturaIscritto and the contribution
                // years and months with width 1 on row 23. The 2001 variant on row 29 uses width 2
                // for its years and months. The title and sostituto fiscal code values are raw
                // strings.
                clonePdf.AggiuntiTesto(17, 23, formattavalore(det.FormaCapitaleNaturaIscritto, 1));
                clonePdf.AggiuntiTesto(26, 23, formattavalore(det.FormaCapitaleAnniContribuzione, 1));
                clonePdf.AggiuntiTesto(28, 23, formattavalore(det.FormaCapitaleMesiContribuzione, 1));
                clonePdf.AggiuntiTesto(39, 23, formattavalore(det.FormaCapitaleAmmontareErogato, 8));
                clonePdf.AggiuntiTesto(54, 23, det.FormaCapitaleAmmontareErogatoTitolo);
                clonePdf.AggiuntiTesto(62, 23, formattavalore(det.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                clonePdf.AggiuntiTesto(16, 25, formattavalore(det.FormaCapitaleAnnoUltimaErogazione, 4));
                clonePdf.AggiuntiTesto(29, 25, det.FormaCapitaleCodiceFiscaleSostituto);
                clonePdf.AggiuntiTesto(54, 25, formattavalore(det.FormaCapitaleCasella478, 1));
                clonePdf.AggiuntiTesto(62, 25, formattavalore(det.FormaCapitaleTFRDestinatoFondo, 8));
                clonePdf.AggiuntiTesto(17, 29, formattavalore(det.FormaCapitale2001AnniContribuzione, 2));
                clonePdf.AggiuntiTesto(19, 29, formattavalore(det.FormaCapitale2001MesiContribuzione, 2));
                clonePdf.AggiuntiTesto(26, 29, formattavalore(det.FormaCapitale2001AmmontareErogato, 8));
                clonePdf.AggiuntiTesto(36, 29, det.FormaCapitale2001AmmontareErogatoTitolo);
                clonePdf.AggiuntiTesto(41, 29, formattavalore(det.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                clonePdf.AggiuntiTesto(51, 29, formattavalore(det.FormaCapitale2001AnnoUltimaErogazione, 4));
                clonePdf.AggiuntiTesto(59, 29, formattavalore(det.FormaCapitale2001RedditiGiaAssoggettati, 8));
                clonePdf.AggiuntiTesto(69, 29, formattavalore(det.FormaCapitale2001VecchiIscritti));
                clonePdf.AggiuntiTesto(18, 33, formattavalore(det.FormaCapitaleRetribuzioneBiennio, 8));
                clonePdf.AggiuntiTesto(28, 33, formattavalore(det.FormaCapitaleAliquota, 5));
                clonePdf.AggiuntiTesto(50, 33, formattavalore(det.TFRRapportiCessatiErogazione, 8));
                clonePdf.AggiuntiTesto(61, 33, formattavalore(det.TFRRapportiCessatiTotaleImponibile, 8));
                clonePdf.AggiuntiTesto(18, 37, formattavalore(det.TFRDatiRiepilogativiRedditoRiferimento, 8));
                // Row 37 alternates two aliquota values (width 5) with their clausola strings at
                // columns 43 and 51. TFRDatiRiepilogativiVedereIstruzioni at column 35 uses the
                // width-less overload.
                clonePdf.AggiuntiTesto(35, 37, formattavalore(det.TFRDatiRiepilogativiVedereIstruzioni));
                clonePdf.AggiuntiTesto(37, 37, formattavalore(det.TFRDatiRiepilogativiAliquota1, 5));
                clonePdf.AggiuntiTesto(43, 37, det.TFRDatiRiepilogativiClausola1);
                clonePdf.AggiuntiTesto(45, 37, formattavalore(det.TFRDatiRiepilogativiAliquota2, 5));
                clonePdf.AggiuntiTesto(51, 37, det.TFRDatiRiepilogativiClausola2);
                clonePdf.AggiuntiTesto(60, 37, formattavalore(det.TFRDatiRiepilogativiRiduzioni, 8));
                clonePdf.AggiuntiTesto(18, 40, formattavalore(det.TFRDatiRiepilogativiTotaleImponibile, 8));
                clonePdf.AggiuntiTesto(28, 40, formattavalore(det.TFRDatiRiepilogativiImpostaComplessiva, 8));
                clonePdf.AggiuntiTesto(39, 40, formattavalore(det.TFRDatiRiepilogativiDetrazioniImposta, 8));
                clonePdf.AggiuntiTesto(50, 40, formattavalore(det.TFRDatiRiepilogativiDetrazioni200308, 8));
                clonePdf.AggiuntiTesto(61, 40, formattavalore(det.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                clonePdf.AggiuntiTesto(18, 43, formattavalore(det.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                clonePdf.AggiuntiTesto(28, 43, formattavalore(det.TFRDatiRiepilogativiRitenute, 8));
                clonePdf.AggiuntiTesto(39, 43, formattavalore(det.TFRDatiRiepilogativiRitenuteSospese, 8));
                clonePdf.AggiuntiTesto(50, 43, formattavalore(det.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                clonePdf.AggiuntiTesto(61, 43, formattavalore(det.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                clonePdf.AggiuntiTesto(18, 46, formattavalore(det.TFRDatiRiepilogativiCompensaz332003, 8));
                clonePdf.AggiuntiTesto(39, 46, formattavalore(det.TFRDatiRiepilogativiCompensazPost2007, 8));
                clonePdf.AggiuntiTesto(61, 46, formattavalore(det.TFRDatiRiepilogativiRivalAssoggettate, 8));
                // The CodiceFiscaleDipendenteDeceduto and CodiceFiscaleAventeDiritto values are
                // raw strings. QuotaSpettanteIndennitaErogate ends the row with width 8.
                clonePdf.AggiuntiTesto(16, 49, det.CodiceFiscaleDipendenteDeceduto);
                clonePdf.AggiuntiTesto(38, 49, det.CodiceFiscaleAventeDiritto);
                clonePdf.AggiuntiTesto(61, 49, formattavalore(det.QuotaSpettanteIndennitaErogate, 8));

                // Annotation codes are printed only on clones for detail rows whose Rigo is 1.
                // Clones for other rows leave the annotation boxes empty. The codes are fetched by
                // progressivo.Id, the header id, so they are the same for every detail. If no
                // matching detail has Rigo 1, no annotations are printed.
                if (det.Rigo == 1)
                {
                    // GetAnnotazioni is keyed by the header id, and each code is placed according
                    // to its position in the returned collection. Changing the order in which the
                    // provider returns them changes which box each code occupies.
                    System.Collections.ObjectModel.ObservableCollection<Annotazioni770> codiciannotazioni = provider.GetAnnotazioni(progressivo.Id);
                    // i is the 1-based position of the current code and drives both coordinates.
                    // k, the column, comes from i % 20, and z, the row, comes from the range i
                    // falls in. Because i starts at 1, the first code lands in the case-1 column,
                    // not the case-0 one.
                    int i = 1;
                    int k = 0;
                    foreach (Annotazioni770 codice in codiciannotazioni)
                    {
                        // The switch covers every remainder from 0 to 19, so k is assigned on each
                        // pass. Traced: i = 1 gives remainder 1 and column 19. i = 19 gives column
                        // 68, the last box of the first row. i = 20 gives remainder 0 and column
                        // 17, the leftmost box, on the second row.
                        switch (i % 20)
                        {
                            // Remainder 0 is reached only at i = 20, 40, 60 and so on. For that
                            // reason the leftmost column 17 is first used by the 20th code, and
                            // the first annotation row holds 19 codes, at columns 19 to 68.
                            case 0:
                                k = 17;
                                break;
                            case 1:
                                k = 19;
                                break;
                            case 2:
                                k = 22;
                                break;
                            case 3:
                                k = 25;
                                break;
                            case 4:
                                k = 27;
                                break;
                            case 5:
                                k = 30;
                                break;
                            case 6:
                                k = 33;
                                break;
                            case 7:
                                k = 36;
                                break;
                            case 8:
                                k = 38;
                                break;
                            case 9:
                                k = 41;
                                break;
                            case 10:
                                k = 43;
                                break;
                            case 11:
                                k = 46;
                                break;
                            case 12:
                                k = 49;
                                break;
                            case 13:
                                k = 52;
                                break;
                            case 14:
                                k = 55;
                                break;
                            case 15:
                                k = 57;
                                break;
                            case 16:
                                k = 60;
                                break;
                            case 17:
                                k = 63;
                                break;
                            case 18:
                                k = 65;
                                break;
                            case 19:
                                k = 68;
                                break;
                        }

                        // Rows by position: codes 1 to 19 go on row 51, codes 20 to 39 on row 53,
                        // and codes from 40 on go on row 55. Code 20 opens row 53 at column 17 and
                        // code 40 opens row 55 at column 17. z is set on every pass, so it never
                        // carries over from the previous code.
                        int z = 0;
                        if (i < 20) z = 51;
                        if (i > 19 && i < 40) z = 53;
                        if (i > 39) z = 55;
                        // Codice is written as a raw string at the computed box. i is then
                        // incremented, so the next code moves one box to the right. After the 19th
                        // and the 39th codes, the next code starts the following row at column 17.
                        clonePdf.AggiuntiTesto(k, z, codice.Codice);
                        i++;
                    }
                }
                // Rows 58, 59 and 60 use fixed property names: the Coniuge values, the PrimoFiglio
                // values and the unsuffixed FamiliariAltro values. Rows 59 and 60 share columns
                // 18, 27, 32, 54, 58, 62 and 66, and row 60 adds the swAltroFamiliare flag at 23.
                // Fiscal codes are raw strings, months use width 2 and percentages use width 5.
                clonePdf.AggiuntiTesto(18, 58, formattavalore(det.FamiliariswConiuge));
                clonePdf.AggiuntiTesto(32, 58, det.FamiliariConiugeCodiceFiscale);
                clonePdf.AggiuntiTesto(54, 58, formattavalore(det.FamiliariConiugeMesiCarico, 2));
                clonePdf.AggiuntiTesto(18, 59, formattavalore(det.FamiliariswPrimoFiglio));
                clonePdf.AggiuntiTesto(27, 59, formattavalore(det.FamiliariswPrimoFiglioDisabile));
                clonePdf.AggiuntiTesto(32, 59, det.FamiliariPrimoFiglioCodiceFiscale);
                clonePdf.AggiuntiTesto(54, 59, formattavalore(det.FamiliariPrimoFiglioMesiCarico, 2));
                clonePdf.AggiuntiTesto(58, 59, formattavalore(det.FamiliariPrimoFiglioswMinore3anni, 2));
                clonePdf.AggiuntiTesto(62, 59, formattavalore(det.FamiliariPrimoFiglioPercDetrazione, 5));
                clonePdf.AggiuntiTesto(66, 59, formattavalore(det.FamiliariPrimoFiglioPercDetraAlternativa));
                clonePdf.AggiuntiTesto(18, 60, formattavalore(det.FamiliariAltroswFiglio));
                clonePdf.AggiuntiTesto(23, 60, formattavalore(det.FamiliariAltroswAltroFamiliare));
                clonePdf.AggiuntiTesto(27, 60, formattavalore(det.FamiliariAltroswDisabile));
                clonePdf.AggiuntiTesto(32, 60, det.FamiliariAltroCodiceFiscale);
                clonePdf.AggiuntiTesto(54, 60, formattavalore(det.FamiliariAltroMesiCarico, 2));
                clonePdf.AggiuntiTesto(58, 60, formattavalore(det.FamiliariAltroswMinore3Anni, 2));
                clonePdf.AggiuntiTesto(62, 60, formattavalore(det.FamiliariAltroPercDetrazione, 5));
                clonePdf.AggiuntiTesto(66, 60, formattavalore(det.FamiliariAltroPercDetraAlternativa));

                // Rows 61 to 66 are filled by reflection. For i from 4 to 9, each property name is
                // built by appending i, so i = 4 reads FamiliariAltroswFiglio4 and its siblings
                // into row 61, and i = 9 reads the 9-suffixed properties into row 66. GetProperty
                // returns null when no property has the built name, and calling GetValue on null
                // throws. Renaming any of these Lddettaglio770 properties therefore breaks
                // printing at run time, not at compile time.
                for (int i = 4; i < 10; i++)
                {
                    // GetValue returns the value boxed, and the as operator turns it back into the
                    // target type. A property whose real type differs from the target (bool?,
                    // int?, decimal? or string) yields null instead of throwing, and
                    // formattavalore then receives null. The target type also decides at compile
                    // time which formattavalore overload runs.
                    clonePdf.AggiuntiTesto(18, 57 + i, formattavalore(det.GetType().GetProperty(("FamiliariAltroswFiglio" + i.ToString())).GetValue(det, null) as bool?));
                    clonePdf.AggiuntiTesto(23, 57 + i, formattavalore(det.GetType().GetProperty(("FamiliariAltroswAltroFamiliare" + i.ToString())).GetValue(det, null) as bool?));
                    clonePdf.AggiuntiTesto(27, 57 + i, formattavalore(det.GetType().GetProperty(("FamiliariAltroswDisabile" + i.ToString())).GetValue(det, null) as bool?));
                    clonePdf.AggiuntiTesto(32, 57 + i, det.GetType().GetProperty(("FamiliariAltroCodiceFiscale" + i.ToString())).GetValue(det, null) as string);
                    // FamiliariAltroMesiCarico and FamiliariAltroswMinore3Anni are read as int?
                    // and written with width 2 at columns 54 and 58, the same columns the fixed
                    // rows above use for these fields.
                    clonePdf.AggiuntiTesto(54, 57 + i, formattavalore(det.GetType().GetProperty(("FamiliariAltroMesiCarico" + i.ToString())).GetValue(det, null) as int?, 2));
                    clonePdf.AggiuntiTesto(58, 57 + i, formattavalore(det.GetType().GetProperty(("FamiliariAltroswMinore3Anni" + i.ToString())).GetValue(det, null) as int?, 2));
                    // The percentage is read as decimal? and passed with width 2. The
                    // alternative-percentage flag is read as bool? and written at column 70 with
                    // the width-less overload.
                    clonePdf.AggiuntiTesto(62, 57 + i, formattavalore(det.GetType().GetProperty(("FamiliariAltroPercDetrazione" + i.ToString())).GetValue(det, null) as decimal?, 2));
                    clonePdf.AggiuntiTesto(70, 57 + i, formattavalore(det.GetType().GetProperty(("FamiliariAltroPercDetraAlternativa" + i.ToString())).GetValue(det, null) as bool?));
                }
                // The famiglie numerose percentage is written once, with width 5, at column 49 of
                // row 67, after all the family rows.
                clonePdf.AggiuntiTesto(49, 67, formattavalore(det.FamiiliariPercentualeFamiglieNumerose, 5));

                // Fifth page: the DatiPrevidenziali, DatiPrevidCollaboratori, INPDAP and INAIL
                // values, followed by the first blocks of withheld, refunded and interest amounts.
                clonePdf.NuovaPagina();
                if (anagraficapercipiente.CodiceFiscale != null) clonePdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                clonePdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                // DatiPrevidenzialiMatricolaAzienda is a raw string. The two sw flags at columns
                // 30 and 34 use the width-less overload, and the three amounts on row 7 use width
                // 8.
                clonePdf.AggiuntiTesto(16, 7, det.DatiPrevidenzialiMatricolaAzienda);
                clonePdf.AggiuntiTesto(30, 7, formattavalore(det.DatiPrevidenzialiswINPS));
                clonePdf.AggiuntiTesto(34, 7, formattavalore(det.DatiPrevidenzialiswAltroEnte));
                clonePdf.AggiuntiTesto(41, 7, formattavalore(det.DatiPrevidenzialiImponibilePrevidenziale, 8));
                clonePdf.AggiuntiTesto(52, 7, formattavalore(det.DatiPrevidenzialiImponibileIVS, 8));
                clonePdf.AggiuntiTesto(63, 7, formattavalore(det.DatiPrevidenzialiContributiTrattenuti, 8));
                // Rows 10, 15 and 25 each hold a flag at column 47 for all months and twelve
                // monthly flags at columns 50 to 70. The fourth argument is 2 at 47, 1 at 50, -1
                // at 54, -2 at 56, 2 at 57, -2 at 65 and 2 at 66, each followed by 0F and false.
                // The other months pass no extra arguments. The same values recur on all three
                // rows, so a change to one box's arguments should be made on the other two rows as
                // well.
                clonePdf.AggiuntiTesto(47, 10, formattavalore(det.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0F, false);
                clonePdf.AggiuntiTesto(50, 10, formattavalore(det.DatiPrevidenzialiswUniemens01), 1, 0F, false);
                clonePdf.AggiuntiTesto(52, 10, formattavalore(det.DatiPrevidenzialiswUniemens02));
                clonePdf.AggiuntiTesto(54, 10, formattavalore(det.DatiPrevidenzialiswUniemens03), -1, 0F, false);
                clonePdf.AggiuntiTesto(56, 10, formattavalore(det.DatiPrevidenzialiswUniemens04), -2, 0F, false);
                clonePdf.AggiuntiTesto(57, 10, formattavalore(det.DatiPrevidenzialiswUniemens05), 2, 0F, false);
                clonePdf.AggiuntiTesto(59, 10, formattavalore(det.DatiPrevidenzialiswUniemens06));
                clonePdf.AggiuntiTesto(61, 10, formattavalore(det.DatiPrevidenzialiswUniemens07));
                clonePdf.AggiuntiTesto(63, 10, formattavalore(det.DatiPrevidenzialiswUniemens08));
                clonePdf.AggiuntiTesto(65, 10, formattavalore(det.DatiPrevidenzialiswUniemens09), -2, 0F, false);
                clonePdf.AggiuntiTesto(66, 10, formattavalore(det.DatiPrevidenzialiswUniemens10), 2, 0F, false);
                clonePdf.AggiuntiTesto(68, 10, formattavalore(det.DatiPrevidenzialiswUniemens11));
                clonePdf.AggiuntiTesto(70, 10, formattavalore(det.DatiPrevidenzialiswUniemens12));
                clonePdf.AggiuntiTesto(18, 12, formattavalore(det.DatiPrevidCollaboratoriCompensi, 8));
                clonePdf.AggiuntiTesto(32, 12, formattavalore(det.DatiPrevidCollaboratoriContributiDovuti, 8));
                clonePdf.AggiuntiTesto(46, 12, formattavalore(det.DatiPrevidCollaboratoriContributiTratten, 8));
                clonePdf.AggiuntiTesto(61, 12, formattavalore(det.DatiPrevidCollaboratoriContributiVersati, 8));
                // The collaborator month flags repeat the row-10 pattern exactly on row 15, with
                // DatiPrevidCollaboratoriswMesiTuttiEmens at column 47 and the collaborator
                // amounts on row 12 at width 8.
                clonePdf.AggiuntiTesto(47, 15, formattavalore(det.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0F, false);
                clonePdf.AggiuntiTesto(50, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab01), 1, 0F, false);
                clonePdf.AggiuntiTesto(52, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab02));
                clonePdf.AggiuntiTesto(54, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab03), -1, 0F, false);
                clonePdf.AggiuntiTesto(56, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab04), -2, 0F, false);
                clonePdf.AggiuntiTesto(57, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab05), 2, 0F, false);
                clonePdf.AggiuntiTesto(59, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab06));
                clonePdf.AggiuntiTesto(61, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab07));
                clonePdf.AggiuntiTesto(63, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab08));
                clonePdf.AggiuntiTesto(65, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab09), -2, 0F, false);
                clonePdf.AggiuntiTesto(66, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab10), 2, 0F, false);
                clonePdf.AggiuntiTesto(68, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab11));
                clonePdf.AggiuntiTesto(70, 15, formattavalore(det.DatiPrevidenzialiswMesiCollab12));
                // The three INPDAP identification values on row 18 are raw strings. The cassa
                // values take width 1, except INPDAPCassaPrevidenziale, which takes width 4.
                // INPDAPAnnoRiferimento is also passed with width 1.
                clonePdf.AggiuntiTesto(16, 18, det.INPDAPCodiceFiscaleAmministrazione);
                clonePdf.AggiuntiTesto(34, 18, det.INPDAPCodiceIdentificativo);
                clonePdf.AggiuntiTesto(45, 18, det.INPDAPCodiceIdentificativoMEF);
                clonePdf.AggiuntiTesto(52, 18, formattavalore(det.INPDAPCassaPensionistica, 1));
                clonePdf.AggiuntiTesto(55, 18, formattavalore(det.INPDAPCassaPrevidenziale, 4));
                clonePdf.AggiuntiTesto(60, 18, formattavalore(det.INPDAPCassaCredito, 1));
                clonePdf.AggiuntiTesto(62, 18, formattavalore(det.INPDAPCassaENPDEP, 1));
                clonePdf.AggiuntiTesto(66, 18, formattavalore(det.INPDAPAnnoRiferimento, 1));
                // Rows 20 and 22 form a five-column grid at 17, 28, 39, 50 and 61 of imponibile
                // and contributi amounts, all with width 8. The INPDAP month flags on row 25
                // follow the same argument pattern as rows 10 and 15.
                clonePdf.AggiuntiTesto(17, 20, formattavalore(det.INPDAPImponibilePensionistico, 8));
                clonePdf.AggiuntiTesto(28, 20, formattavalore(det.INPDAPContributiPensionistici, 8));
                clonePdf.AggiuntiTesto(39, 20, formattavalore(det.INPDAPImponibiliiTFS, 8));
                clonePdf.AggiuntiTesto(50, 20, formattavalore(det.INPDAPContributiTFS, 8));
                clonePdf.AggiuntiTesto(61, 20, formattavalore(det.INPDAPImponibileTFR, 8));
                clonePdf.AggiuntiTesto(17, 22, formattavalore(det.INPDAPContributiTFR, 8));
                clonePdf.AggiuntiTesto(28, 22, formattavalore(det.INPDAPImponibileCassaCredito, 8));
                clonePdf.AggiuntiTesto(39, 22, formattavalore(det.INPDAPContributiCassaCredito, 8));
                clonePdf.AggiuntiTesto(50, 22, formattavalore(det.INPDAPImponibileENPDEP, 8));
                clonePdf.AggiuntiTesto(61, 22, formattavalore(det.INPDAPContributiENPDEP, 8));
                clonePdf.AggiuntiTesto(47, 25, formattavalore(det.INPDAPUniemensTutti), 2, 0F, false);
                clonePdf.AggiuntiTesto(50, 25, formattavalore(det.INPDAPUniemens01), 1, 0F, false);
                clonePdf.AggiuntiTesto(52, 25, formattavalore(det.INPDAPUniemens02));
                clonePdf.AggiuntiTesto(54, 25, formattavalore(det.INPDAPUniemens03), -1, 0F, false);
                clonePdf.AggiuntiTesto(56, 25, formattavalore(det.INPDAPUniemens04), -2, 0F, false);
                clonePdf.AggiuntiTesto(57, 25, formattavalore(det.INPDAPUniemens05), 2, 0F, false);
                clonePdf.AggiuntiTesto(59, 25, formattavalore(det.INPDAPUniemens06));
                clonePdf.AggiuntiTesto(61, 25, formattavalore(det.INPDAPUniemens07));
                clonePdf.AggiuntiTesto(63, 25, formattavalore(det.INPDAPUniemens08));
                clonePdf.AggiuntiTesto(65, 25, formattavalore(det.INPDAPUniemens09), -2, 0F, false);
                clonePdf.AggiuntiTesto(66, 25, formattavalore(det.INPDAPUniemens10), 2, 0F, false);
                clonePdf.AggiuntiTesto(68, 25, formattavalore(det.INPDAPUniemens11));
                clonePdf.AggiuntiTesto(70, 25, formattavalore(det.INPDAPUniemens12));
                clonePdf.AggiuntiTesto(17, 28, det.INAILQualifica);
                // INAILPAT is written through scrivalternato with length 11, and only when it is
                // neither null nor empty. INAILQualifica before it is a raw string written without
                // a check.
                if (!string.IsNullOrEmpty(det.INAILPAT)) clonePdf.AggiuntiTesto(20, 28, scrivalternato(det.INAILPAT,11));
                // Only the day and month of the INAIL start and end dates are printed, each as an
                // int with width 2, at columns 43/46 and 51/54. The year is not written. A null
                // date leaves both of its boxes empty.
                if (det.INAILDataInizio.HasValue)
                {
                    clonePdf.AggiuntiTesto(43, 28, formattavalore(det.INAILDataInizio.Value.Day, 2));
                    clonePdf.AggiuntiTesto(46, 28, formattavalore(det.INAILDataInizio.Value.Month, 2));
                }
                if (det.INAILDataIFine.HasValue)
                {
                    clonePdf.AggiuntiTesto(51, 28, formattavalore(det.INAILDataIFine.Value.Day, 2));
                    clonePdf.AggiuntiTesto(54, 28, formattavalore(det.INAILDataIFine.Value.Month, 2));
                }
                clonePdf.AggiuntiTesto(61, 28, det.INAILCodiceComune);
                clonePdf.AggiuntiTesto(69, 28, formattavalore(det.INAILPersonaleViaggiante));
                // SaldoIrpefAPDichMese is a month number with width 2. The amounts on the rest of
                // this page use width 8, and the regional codes at column 68 on rows 45 and 48 use
                // width 2.
                clonePdf.AggiuntiTesto(16, 31, formattavalore(det.SaldoIrpefAPDichMese, 2));
                clonePdf.AggiuntiTesto(21, 31, formattavalore(det.SaldoIrpefAPDichImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(31, 31, formattavalore(det.SaldoIrpefAPDichImpostaTrattenuto, 8));
                clonePdf.AggiuntiTesto(42, 31, formattavalore(det.SaldoIrpefAPDichInteressi, 8));
                clonePdf.AggiuntiTesto(53, 31, formattavalore(det.SaldoIrpefAPDichImportoEffetTrattenuto, 8));
                clonePdf.AggiuntiTesto(17, 34, formattavalore(det.SaldoIrpefAPConiugeImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 34, formattavalore(det.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                clonePdf.AggiuntiTesto(39, 34, formattavalore(det.SaldoIrpefAPConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(17, 38, formattavalore(det.PrimaRataAccIrpefDichImpostaTrat, 8));
                clonePdf.AggiuntiTesto(28, 38, formattavalore(det.PrimaRataAccIrpefDichInteressi, 8));
                clonePdf.AggiuntiTesto(39, 38, formattavalore(det.PrimaRataAccIrpefDichImpRimborsato, 8));
                clonePdf.AggiuntiTesto(50, 38, formattavalore(det.PrimaRataAccIrpefDichImpEffTrattenuto, 8));
                clonePdf.AggiuntiTesto(17, 42, formattavalore(det.PrimaRataAccIrpefConiugeImpostaTrat, 8));
                clonePdf.AggiuntiTesto(28, 42, formattavalore(det.PrimaRataAccIrpefConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(39, 42, formattavalore(det.PrimaRataAccIrpefConiugeImpRimborsato, 8));
                clonePdf.AggiuntiTesto(17, 45, formattavalore(det.AddRegionaleAPDichImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 45, formattavalore(det.AddRegionaleAPDichImportoTrattenuto, 8));
                clonePdf.AggiuntiTesto(39, 45, formattavalore(det.AddRegionaleAPDichInteressi, 8));
                clonePdf.AggiuntiTesto(50, 45, formattavalore(det.AddRegionaleAPDichImportoEffTrattenuto, 8));
                clonePdf.AggiuntiTesto(68, 45, formattavalore(det.AddRegionaleAPDichCodiceRegione, 2));
                clonePdf.AggiuntiTesto(17, 48, formattavalore(det.AddRegionaleAPConiugeImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 48, formattavalore(det.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                clonePdf.AggiuntiTesto(39, 48, formattavalore(det.AddRegionaleAPConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(68, 48, formattavalore(det.AddRegionaleAPConiugeCodiceRegione, 2));
                clonePdf.AggiuntiTesto(17, 51, formattavalore(det.SaldoAddComunAPDichImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 51, formattavalore(det.SaldoAddComunAPDichImpostaTrattenuta, 8));
                clonePdf.AggiuntiTesto(39, 51, formattavalore(det.SaldoAddComunAPDichInteressi, 8));
                clonePdf.AggiuntiTesto(50, 51, formattavalore(det.SaldoAddComunAPDichImportoEffTratt, 8));
                // The codice comune values at column 67, on rows 51, 55, 59 and 63, are written as
                // raw strings. The regional codes above them pass through formattavalore.
                clonePdf.AggiuntiTesto(67, 51, det.SaldoAddComunAPDichCodiceComune);
                clonePdf.AggiuntiTesto(17, 55, formattavalore(det.SaldoAddComunAPConiugeImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 55, formattavalore(det.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                clonePdf.AggiuntiTesto(39, 55, formattavalore(det.SaldoAddComunAPConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(67, 55, det.SaldoAddComunAPConiugeCodiceComune);
                clonePdf.AggiuntiTesto(17, 59, formattavalore(det.AccontoAddizComDichImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 59, formattavalore(det.AccontoAddizComDichImpostaTrattenuta, 8));
                clonePdf.AggiuntiTesto(39, 59, formattavalore(det.AccontoAddizComDichInteressi, 8));
                clonePdf.AggiuntiTesto(50, 59, formattavalore(det.AccontoAddizComDichImportoEffTratt, 8));
                clonePdf.AggiuntiTesto(67, 59, det.AccontoAddizComDichCodiceComune);
                clonePdf.AggiuntiTesto(17, 63, formattavalore(det.AccontoAddizComConiugeImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 63, formattavalore(det.AccontoAddizComConiugeImpostaTrattenuta, 8));
                clonePdf.AggiuntiTesto(39, 63, formattavalore(det.AccontoAddizComConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(67, 63, det.AccontoAddizComConiugeCodiceComune);
                clonePdf.AggiuntiTesto(17, 67, formattavalore(det.AccontoTassSepDichImpostaTrattenuta, 8));
                clonePdf.AggiuntiTesto(28, 67, formattavalore(det.AccontoTassSepDichInteressi, 8));
                clonePdf.AggiuntiTesto(39, 67, formattavalore(det.AccontoTassSepDichImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(50, 67, formattavalore(det.AccontoTassSepDichImportoEffTratt, 8));
                // Sixth page: the remaining blocks of withheld, interest and refunded amounts, the
                // assistenza fiscale values and the second-installment rows.
                clonePdf.NuovaPagina();
                if (anagraficapercipiente.CodiceFiscale != null) clonePdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                clonePdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                clonePdf.AggiuntiTesto(17, 8, formattavalore(det.AccontoTassSepConiugeImpostaTrattenuta, 8));
                clonePdf.AggiuntiTesto(28, 8, formattavalore(det.AccontoTassSepConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(39, 8, formattavalore(det.AccontoTassSepConiugeImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(17, 12, formattavalore(det.ImpSostPremiProdDichImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 12, formattavalore(det.ImpSostPremiProdDichImportoTrattenuto, 8));
                clonePdf.AggiuntiTesto(39, 12, formattavalore(det.ImpSostPremiProdDichInteressi, 8));
                clonePdf.AggiuntiTesto(50, 12, formattavalore(det.ImpSostPremiProdDichImportoEffTrat, 8));
                clonePdf.AggiuntiTesto(17, 16, formattavalore(det.ImpSostPremiProdConiugeImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(28, 16, formattavalore(det.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                clonePdf.AggiuntiTesto(39, 16, formattavalore(det.ImpSostPremiProdConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(17, 20, formattavalore(det.CedolareDichiaranteImportoTrattenuto, 8));
                clonePdf.AggiuntiTesto(28, 20, formattavalore(det.CedolareDichiaranteInteressi, 8));
                clonePdf.AggiuntiTesto(39, 20, formattavalore(det.CedolareDichiaranteImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(50, 20, formattavalore(det.CedolareDichiaranteEffTratt, 8));
                clonePdf.AggiuntiTesto(17, 24, formattavalore(det.CedolareSeccaConiugeImpTrattenuto, 8));
                clonePdf.AggiuntiTesto(28, 24, formattavalore(det.CedolareSeccaConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(39, 24, formattavalore(det.CedolareSeccaConiugeImpRimborsato, 8));
                clonePdf.AggiuntiTesto(17, 28, formattavalore(det.PrimaRataCedolareDichiaranteImpTratt, 8));
                clonePdf.AggiuntiTesto(28, 28, formattavalore(det.PrimaRataCedolareDichiaranteInteressi, 8));
                clonePdf.AggiuntiTesto(39, 28, formattavalore(det.PrimaRataCedolareDichiaranteImpRimb, 8));
                clonePdf.AggiuntiTesto(50, 28, formattavalore(det.PrimaRataCedolareDichiaranteEffTratt, 8));
                clonePdf.AggiuntiTesto(17, 32, formattavalore(det.PrimaRataCedolareConiugeImpTratt, 8));
                clonePdf.AggiuntiTesto(28, 32, formattavalore(det.PrimaRataCedolareConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(39, 32, formattavalore(det.PrimaRataCedolareConiugeeImpRimb, 8));
                clonePdf.AggiuntiTesto(17, 36, formattavalore(det.ContribSolidDichiaranteImportoTrattenuto, 8));
                clonePdf.AggiuntiTesto(28, 36, formattavalore(det.ContribSolidDichiaranteInteressi, 8));
                clonePdf.AggiuntiTesto(39, 36, formattavalore(det.ContribSolidDichiaranteImportoRimborsato, 8));
                clonePdf.AggiuntiTesto(50, 36, formattavalore(det.ContribSolidDichiaranteEffTratt, 8));
                clonePdf.AggiuntiTesto(17, 40, formattavalore(det.ContribSolidConiugeImpTratt, 8));
                clonePdf.AggiuntiTesto(28, 40, formattavalore(det.ContribSolidConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(39, 40, formattavalore(det.ContribSolidConiugeeImpRimb, 8));
                // AssistenzaFiscaleTipoConguaglio and AssistenzaFiscaleRettificativo are strings.
                // The integrativo and Mod730 flags use the width-less overload.
                clonePdf.AggiuntiTesto(20, 42, det.AssistenzaFiscaleTipoConguaglio);
                clonePdf.AggiuntiTesto(31, 42, det.AssistenzaFiscaleRettificativo);
                clonePdf.AggiuntiTesto(42, 42, formattavalore(det.AssistenzaFiscaleswIntegrativo));
                clonePdf.AggiuntiTesto(53, 42, formattavalore(det.AssistenzaFiscaleswMod730));
                // Rows 47, 51, 55 and 59 each end with a swMinAcc flag at column 69, written
                // through the width-less overload. Only row 47 starts with a month,
                // SecondaRataAccIrpefDichMese, passed with width 2.
                clonePdf.AggiuntiTesto(16, 47, formattavalore(det.SecondaRataAccIrpefDichMese, 2));
                clonePdf.AggiuntiTesto(21, 47, formattavalore(det.SecondaRataAccIrpefDichImpostaTrat, 8));
                clonePdf.AggiuntiTesto(33, 47, formattavalore(det.SecondaRataAccIrpefDichInteressi, 8));
                clonePdf.AggiuntiTesto(45, 47, formattavalore(det.SecondaRataAccIrpefIDichmportoRimborsato, 8));
                clonePdf.AggiuntiTesto(57, 47, formattavalore(det.SecondaRataAccIrpefDichImportoEffTrat, 8));
                clonePdf.AggiuntiTesto(69, 47, formattavalore(det.SecondaRataAccIrpefDichswMinAcc));
                clonePdf.AggiuntiTesto(17, 51, formattavalore(det.SecondaRataAccIrpefConiugeImpostaTrat, 2));
                clonePdf.AggiuntiTesto(30, 51, formattavalore(det.SecondaRataAccIrpefConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(42, 51, formattavalore(det.SecondaRataAccIrpefIConiugeImportoRimb, 8));
                clonePdf.AggiuntiTesto(69, 51, formattavalore(det.SecondaRataAccIrpefConiugeswMinAcc));
                clonePdf.AggiuntiTesto(17, 55, formattavalore(det.SecondaRataCedolareDichImpostaTrat, 8));
                clonePdf.AggiuntiTesto(30, 55, formattavalore(det.SecondaRataCedolareDichInteressi, 8));
                clonePdf.AggiuntiTesto(42, 55, formattavalore(det.SecondaRataCedolareIDichmportoRimborsato, 8));
                clonePdf.AggiuntiTesto(54, 55, formattavalore(det.SecondaRataCedolareDichImportoEffTrat, 8));
                clonePdf.AggiuntiTesto(69, 55, formattavalore(det.SecondaRataCedolareDichswMinAcc));
                clonePdf.AggiuntiTesto(17, 59, formattavalore(det.SecondaRataCedolareConiugeImpostaTrat, 2));
                clonePdf.AggiuntiTesto(30, 59, formattavalore(det.SecondaRataCedolareConiugeInteressi, 8));
                clonePdf.AggiuntiTesto(42, 59, formattavalore(det.SecondaRataCedolareConiugeImportoRimb, 8));
                clonePdf.AggiuntiTesto(69, 59, formattavalore(det.SecondaRataCedolareConiugeswMinAcc));
                // Seventh and last page: the Rettifiche block, the NonRimborsato/NonTrattenuto
                // grid and the assistance data that close the detail row.
                clonePdf.NuovaPagina();
                if (anagraficapercipiente.CodiceFiscale != null) clonePdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                clonePdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                // RettificheMese uses width 2 at column 17. The Rettifiche amounts sit in four
                // columns, 22, 35, 48 and 62, with width 8, alternating Dich and Coniuge values
                // across each row.
                clonePdf.AggiuntiTesto(17, 7, formattavalore(det.RettificheMese, 2));
                clonePdf.AggiuntiTesto(22, 7, formattavalore(det.RettificheImpTratSaldoIrpefAPDich, 8));
                clonePdf.AggiuntiTesto(35, 7, formattavalore(det.RettificheImpTratSaldoIrpefAPConiuge, 8));
                clonePdf.AggiuntiTesto(48, 7, formattavalore(det.RettificheImpTratPrimaRataAccIrpefDich, 8));
                clonePdf.AggiuntiTesto(62, 7, formattavalore(det.RettificheImpTratPrimaRataAccIrpefCon, 8));
                clonePdf.AggiuntiTesto(22, 10, formattavalore(det.RettificheImpTratAddRegionaleAPDich, 8));
                clonePdf.AggiuntiTesto(35, 10, formattavalore(det.RettificheImpTratAddRegionaleAPConiuge, 8));
                clonePdf.AggiuntiTesto(48, 10, formattavalore(det.RettificheImpTratSaldoAddComunAPDich, 8));
                clonePdf.AggiuntiTesto(62, 10, formattavalore(det.RettificheImpTratSaldoAddComunAPConiuge, 8));
                clonePdf.AggiuntiTesto(22, 13, formattavalore(det.RettificheImpTratAccontoAddComunDich, 8));
                clonePdf.AggiuntiTesto(35, 13, formattavalore(det.RettificheImpTratAccontoAddComunConiuge, 8));
                clonePdf.AggiuntiTesto(48, 13, formattavalore(det.RettificheImpTratAccontoTassSeparataDich, 8));
                clonePdf.AggiuntiTesto(62, 13, formattavalore(det.RettificheImpTratAccontoTassSeparataCon, 8));
                clonePdf.AggiuntiTesto(22, 16, formattavalore(det.RettificheImpTratImpostaSostDich, 8));
                clonePdf.AggiuntiTesto(35, 16, formattavalore(det.RettificheImpTratImpostaSostConiuge, 8));
                clonePdf.AggiuntiTesto(48, 16, formattavalore(det.RettificheCedolareSeccaDichiarante, 8));
                clonePdf.AggiuntiTesto(62, 16, formattavalore(det.RettificheCedolareSeccaConiuge, 8));
                clonePdf.AggiuntiTesto(22, 19, formattavalore(det.RettifichePrimaRataCedolareDichiarante, 8));
                clonePdf.AggiuntiTesto(35, 19, formattavalore(det.RettifichePrimaRataCedolareConiuge, 8));
                clonePdf.AggiuntiTesto(48, 19, formattavalore(det.RettificheContribSolidDichiarante, 8));
                clonePdf.AggiuntiTesto(62, 19, formattavalore(det.RettificheContribSolidConiuge, 8));
                // Row 23 holds fewer values: a month at 17 and the two second-installment amounts
                // at 36 and 62. Row 27 keeps the same 36 and 62 columns.
                clonePdf.AggiuntiTesto(17, 23, formattavalore(det.RettificheSecRataAccIrpefMeseDich, 2));
                clonePdf.AggiuntiTesto(36, 23, formattavalore(det.RettificheSecRataAccIrpefImpTrattDich, 8));
                clonePdf.AggiuntiTesto(62, 23, formattavalore(det.RettificheSecRataAccIrpefImpTrattConiuge, 8));
                clonePdf.AggiuntiTesto(36, 27, formattavalore(det.RettificheSecondaRataCedolareDichiarante, 8));
                clonePdf.AggiuntiTesto(62, 27, formattavalore(det.RettificheSecondaRataCedolareConiuge, 8));
                // The esito string opens row 30. From row 30 to row 64, columns 23, 34, 50 and 62
                // hold Dich values in the first two columns and Coniuge values in the last two.
                // The NonRimborsato/NonTrattenuto order within a pair differs on some rows: row 33
                // puts NonTrattenuto first for Dich.
                clonePdf.AggiuntiTesto(17, 30, det.AssistenzaFiscaleEsitoConguagli);
                clonePdf.AggiuntiTesto(23, 30, formattavalore(det.SaldoIrpefAPDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 30, formattavalore(det.SaldoIrpefAPDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 30, formattavalore(det.SaldoIrpefAPConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 30, formattavalore(det.SaldoIrpefAPConiugeNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(23, 33, formattavalore(det.PrimaRataAccIrpefDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(34, 33, formattavalore(det.PrimaRataAccIrpefDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(50, 33, formattavalore(det.PrimaRataAccIrpefConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 33, formattavalore(det.PrimaRataAccIrpefConiugeNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(23, 36, formattavalore(det.AddRegionaleAPDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 36, formattavalore(det.AddRegionaleAPDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 36, formattavalore(det.AddRegionaleAPConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 36, formattavalore(det.AddRegionaleAPConiugeNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(23, 39, formattavalore(det.AccontoAddComunDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 39, formattavalore(det.AccontoAddComunDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 39, formattavalore(det.AccontoAddComunConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 39, formattavalore(det.AccontoAddComunConiugeNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(23, 42, formattavalore(det.SaldoAddComunAPDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 42, formattavalore(det.SaldoAddComunAPDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 42, formattavalore(det.SaldoAddComunAPConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 42, formattavalore(det.SaldoAddComunAPConiugeNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(23, 45, formattavalore(det.SecondaRataAccIrpefDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 45, formattavalore(det.SecondaRataAccIrpefDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 45, formattavalore(det.SecondaRataAccIrpefConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 45, formattavalore(det.SecondaRataAccIrpefConiugeNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(23, 48, formattavalore(det.AccontoTassSeparataDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 48, formattavalore(det.AccontoTassSeparataDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 48, formattavalore(det.AccontoTassSeparataConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 48, formattavalore(det.AccontoTassSeparataConiugeNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(23, 51, formattavalore(det.ImpostaSostPremiDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 51, formattavalore(det.ImpostaSostPremiDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 51, formattavalore(det.ImpostaSostPremiConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 51, formattavalore(det.ImpostaSostPremiConiugeNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(23, 54, formattavalore(det.CedolareSeccaDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 54, formattavalore(det.CedolareSeccaDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 54, formattavalore(det.CedolareSeccaConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 54, formattavalore(det.CedolareSeccaConiugeNonTrattenuto, 8));

                // Rows 57, 61 and 64 continue the same four-column grid. The step between them is
                // three or four rows, against the steady three-row step from 30 to 54.
                clonePdf.AggiuntiTesto(23, 57, formattavalore(det.PrimaRataCedolareDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 57, formattavalore(det.PrimaRataCedolareDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 57, formattavalore(det.PrimaRataCedolareConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 57, formattavalore(det.PrimaRataCedolareConiugeNonTrattenuto, 8));

                clonePdf.AggiuntiTesto(23, 61, formattavalore(det.SecondaRataCedolareDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 61, formattavalore(det.SecondaRataCedolareDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 61, formattavalore(det.SecondaRataCedolareConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 61, formattavalore(det.SecondaRataCedolareConiugeNonTrattenuto, 8));

                clonePdf.AggiuntiTesto(23, 64, formattavalore(det.ContribSolidDichNonRimborsato, 8));
                clonePdf.AggiuntiTesto(34, 64, formattavalore(det.ContribSolidDichNonTrattenuto, 8));
                clonePdf.AggiuntiTesto(50, 64, formattavalore(det.ContribSolidConiugeNonRimborsato, 8));
                clonePdf.AggiuntiTesto(62, 64, formattavalore(det.ContribSolidConiugeNonTrattenuto, 8));
                // AssistenzaPrestataDalSostituto uses the width-less overload,
                // AssistenzaFiscaleCodiceFiscale is a raw string and NumeroIscrizioneAlboCAAF uses
                // width 4.
                clonePdf.AggiuntiTesto(17, 67, formattavalore(det.AssistenzaPrestataDalSostituto));
                clonePdf.AggiuntiTesto(21, 67, det.AssistenzaFiscaleCodiceFiscale);
                clonePdf.AggiuntiTesto(40, 67, formattavalore(det.NumeroIscrizioneAlboCAAF, 4));
                // The two 730 receipt dates are written only when present, using the nullable's
                // ToString. That gives DateTime's default culture-dependent text, including a time
                // part, not the spaced day-month-year pattern used on page one.
                if (det.DataRicezione730.HasValue) clonePdf.AggiuntiTesto(50, 67, det.DataRicezione730.ToString());
                if (det.DataRicezione730Rettificativo.HasValue) clonePdf.AggiuntiTesto(64, 67, det.DataRicezione730Rettificativo.ToString());

                // StreamPdf hands the clone's filled pages to the caller's MergePdf, so each
                // detail row's block follows the previous row's. The append is the last step of
                // the loop body, so an exception anywhere in the body leaves earlier rows already
                // appended and the current row missing.
                Pdf770.AggiungiPdf(clonePdf.StreamPdf());
            }
        }
    }
}
