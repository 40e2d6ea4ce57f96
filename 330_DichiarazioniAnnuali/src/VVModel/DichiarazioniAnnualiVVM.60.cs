/*
 * Fills a multi-page PDF form once for each detail row that belongs to a header record, and
 * appends each filled copy to a merged document. The single method takes the header, its detail
 * rows, a company record and a payee snapshot. For each matching row, in Rigo order, it clones a
 * template and writes values at fixed coordinate pairs across six pages. Values come from the row,
 * the header, the payee snapshot, or two lookups on provider: the code for IdEstinto and the
 * header's notes. formattavalore and scrivalternato turn each value into text before it is
 * written.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Controllers;
using GestioneAnagrafica.Model;
using Libreria;


using LibreriaPDF;
using LibreriaPaghe;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static DichiarazioniAnnuali.Model.Enumerazioni;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Writes one six-page block into Pdf770 for each matching detail row. progressivo selects
        /// the rows by Id and supplies header values such as the progressive number, fund date and
        /// flags. aziendadastampare supplies only its tax code. anagraficapercipiente supplies the
        /// page-one identity, birth and residence data, and the code repeated at the top of later
        /// pages. Nothing is returned; the result is one AggiungiPdf call on Pdf770 per row.
        /// Positions are given below as first and second coordinates, and a group of fields is
        /// named by the second coordinate it shares.
        /// </summary>
        private void stampaLD2014(MergePdf Pdf770, Ldtestata770 progressivo,
            ObservableCollection<Lddettaglio770> dettagli, Aziende aziendadastampare, PercipienteStampa anagraficapercipiente)
        {

            // A null header prints nothing and leaves Pdf770 untouched. Only progressivo is tested
            // here: dettagli, aziendadastampare and anagraficapercipiente are dereferenced further
            // down without a check, so callers must pass them non-null. A null dettagli makes the
            // Where call throw ArgumentNullException.
            if (progressivo == null)
                return;

            // Rows are matched by IdTestata equal to progressivo.Id, so rows of other headers in
            // the same collection are skipped. Blocks are appended in ascending Rigo whatever
            // order the collection holds. OrderBy is stable, so two rows with the same Rigo keep
            // their collection order. If no row matches, the body never runs and nothing is
            // appended.
            foreach (Lddettaglio770 dett in dettagli.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
            {
                // A fresh template copy is made for every row, so each block starts blank and one
                // row cannot overwrite another. The template name is the fixed prefix followed by
                // AnnoModello; with AnnoModello equal to 2014 it is QUADROLD2014. Every
                // AggiuntiTesto and NuovaPagina call below targets this copy until its stream is
                // handed to Pdf770 at the end of the iteration.
                ClonePdf pdf = new ClonePdf("QUADROLD" + AnnoModello);
                // In the page-one header, the progressive number and the company tax code go
                // through scrivalternato with 8 and 16. The later pages print the progressive
                // number another way, through formattavalore with 4. The two forms are separate,
                // so a change to one does not carry over to the other.
                pdf.AggiuntiTesto(24, 10, scrivalternato(progressivo.Progressivo.ToString(), 8));
                pdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // The tax code for IdEstinto is looked up through provider only when the header
                // has that Id; otherwise no lookup is made and the field gets no text. The lookup
                // runs again for every detail row of the header, because it sits inside the loop.
                if (progressivo.IdEstinto != null)
                {
                    pdf.AggiuntiTesto(55, 12, provider.GetCodiceFiscaleEstinto(progressivo.IdEstinto));
                }
                // Identity fields are written exactly as the payee snapshot holds them, with no
                // padding and no null test. The payee tax code on the later pages is treated
                // differently: it is padded to 16 and null-checked.
                pdf.AggiuntiTesto(17, 14, anagraficapercipiente.CodiceFiscale);
                pdf.AggiuntiTesto(35, 14, anagraficapercipiente.Cognome);
                pdf.AggiuntiTesto(56, 14, anagraficapercipiente.Nome);
                pdf.AggiuntiTesto(16, 16, anagraficapercipiente.Sesso);
                // Replace swaps each space for the null character instead of removing it. The
                // string therefore keeps its length, and the characters after a space stay at the
                // same index. A null date is skipped entirely, because Replace cannot be called on
                // null.
                if (anagraficapercipiente.DataNascita != null)
                    pdf.AggiuntiTesto(20, 16, anagraficapercipiente.DataNascita.Replace(' ', '\0'));
                pdf.AggiuntiTesto(29, 16, anagraficapercipiente.ComuneNascita);
                pdf.AggiuntiTesto(47, 16, anagraficapercipiente.ProvinciaNascita);
                // A null PrevidenzaComplementare yields an empty string through the
                // null-conditional and the ?? fallback. Any other value is printed in its ToString
                // form.
                pdf.AggiuntiTesto(51, 16, progressivo.PrevidenzaComplementare?.ToString() ?? string.Empty);
                // The enrolment date is written with spaces between bridator parts. For example, 5
                // March 2014 becomes "05 03 2014".
                if (progressivo.DataIscrizioneFondo.HasValue)
                    pdf.AggiuntiTesto(55, 16, progressivo.DataIscrizioneFondo.Value.ToString("dd MM yyyy"));
                pdf.AggiuntiTesto(66, 16, progressivo.CategorieParticolari);
                // CategorieParticolari above is written as it is. EventiEccezionali is converted
                // with ToString only when it is not null, so a missing value adds no text.
                if (progressivo.EventiEccezionali != null)
                    pdf.AggiuntiTesto(70, 16, progressivo.EventiEccezionali.ToString());
                // Residence data sit on three lines at second coordinates 18, 21 and 23, sharing
                // the first coordinates 18 and 51. The AnnoPrecedente and AnnoSuccessivo lines add
                // an Istat code at 56; the AnnoRedditi line at 21 has none.
                pdf.AggiuntiTesto(18, 18, anagraficapercipiente.ComuneAnnoPrecedente);
                pdf.AggiuntiTesto(51, 18, anagraficapercipiente.ProvAnnoPrecedente);
                pdf.AggiuntiTesto(56, 18, anagraficapercipiente.IstatAnnoPrecedente);
                pdf.AggiuntiTesto(18, 21, anagraficapercipiente.ComuneAnnoRedditi);
                pdf.AggiuntiTesto(51, 21, anagraficapercipiente.ProvAnnoRedditi);
                pdf.AggiuntiTesto(18, 23, anagraficapercipiente.ComuneAnnoSuccessivo);
                pdf.AggiuntiTesto(51, 23, anagraficapercipiente.ProvAnnoSuccessivo);
                pdf.AggiuntiTesto(56, 23, anagraficapercipiente.IstatAnnoSuccessivo);
                // From here on, detail values go through formattavalore before writing, and the
                // second argument changes by group. It is 10 for the amounts at second coordinates
                // 28 and 30, 8 at 33, and 3 for the day counts.
                pdf.AggiuntiTesto(22, 28, formattavalore(dett.RedditiDetrazioni, 10));
                pdf.AggiuntiTesto(41, 28, formattavalore(dett.RedditiNoDetrazioni, 10));
                // The deduction day count is capped at 365 before formatting. A stored 366 prints
                // as 365, and a stored 200 prints as 200. The cast to short gives both branches of
                // the conditional the same type. The pension day count on the next line has no
                // cap.
                pdf.AggiuntiTesto(56, 28, formattavalore(dett.GiorniDetrazioni > 365 ? (short)365 : dett.GiorniDetrazioni, 3));
                pdf.AggiuntiTesto(65, 28, formattavalore(dett.GiorniPensione, 3));
                pdf.AggiuntiTesto(22, 30, formattavalore(dett.RitenuteIrpef, 10));
                pdf.AggiuntiTesto(35, 30, formattavalore(dett.AddizionaleRegionale, 10));
                pdf.AggiuntiTesto(46, 30, formattavalore(dett.AddizionaleRegionaleAnnoPrecedente, 10));
                pdf.AggiuntiTesto(59, 30, formattavalore(dett.AddizionaleRegionaleRapportiCessati, 10));
                // The five amounts at second coordinate 33 sit at first coordinates 17, 28, 39, 50
                // and 61, eleven apart, and each passes 8. The groups at 40, 42 and 44 reuse the
                // same grid and the same argument.
                pdf.AggiuntiTesto(17, 33, formattavalore(dett.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                pdf.AggiuntiTesto(28, 33, formattavalore(dett.AddizionaleComunaleAcconto, 8));
                pdf.AggiuntiTesto(39, 33, formattavalore(dett.AddizionaleComunaleSaldo, 8));
                pdf.AggiuntiTesto(50, 33, formattavalore(dett.AddizionaleComunaleRapportiCessati, 8));
                pdf.AggiuntiTesto(61, 33, formattavalore(dett.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                // The groups at 35 and 38 go back to 10. Second coordinate 35 uses first
                // coordinates 18, 37 and 56, and 38 uses 17, 31, 45 and 59.
                pdf.AggiuntiTesto(18, 35, formattavalore(dett.RitenuteIrpefSospese, 10));
                pdf.AggiuntiTesto(37, 35, formattavalore(dett.AddizionaleRegionaleSospesa, 10));
                pdf.AggiuntiTesto(56, 35, formattavalore(dett.AddizionaleRegionaleSospesaPerTrattenute, 10));
                pdf.AggiuntiTesto(17, 38, formattavalore(dett.AddizionaleComunaleSospesaAcconto, 10));
                pdf.AggiuntiTesto(31, 38, formattavalore(dett.AddizionaleComunaleSospesaSaldo, 10));
                pdf.AggiuntiTesto(45, 38, formattavalore(dett.AddizionaleComunaleSospesaTratSaldo, 10));
                pdf.AggiuntiTesto(59, 38, formattavalore(dett.AddizionaleComunaleSospesaTratAcconto, 10));
                pdf.AggiuntiTesto(17, 40, formattavalore(dett.PrimoAccontoIrpef, 8));
                pdf.AggiuntiTesto(28, 40, formattavalore(dett.SecondoAccontoIrpef, 8));
                pdf.AggiuntiTesto(39, 40, formattavalore(dett.AccontiSospesi, 8));
                pdf.AggiuntiTesto(50, 40, formattavalore(dett.AccontoAddizionaleComunale, 8));
                pdf.AggiuntiTesto(61, 40, formattavalore(dett.AccontoAddizionaleComunaleSospeso, 8));
                pdf.AggiuntiTesto(17, 42, formattavalore(dett.CedolareSeccaPrimaRataAcconto, 8));
                pdf.AggiuntiTesto(28, 42, formattavalore(dett.CedolareSeccaSecondaRataAcconto, 8));
                pdf.AggiuntiTesto(39, 42, formattavalore(dett.CedolareSeccaAccontiSospesi, 8));
                pdf.AggiuntiTesto(50, 42, formattavalore(dett.AssistenzaFiscaleSospesaSaldo, 8));
                pdf.AggiuntiTesto(61, 42, formattavalore(dett.AssistenzaFiscaleSospesaRegionale, 8));
                pdf.AggiuntiTesto(17, 44, formattavalore(dett.AssistenzaFiscaleSospesaComunale, 8));
                pdf.AggiuntiTesto(28, 44, formattavalore(dett.AssistenzaFiscaleSospesaTassazioneSep, 8));
                pdf.AggiuntiTesto(39, 44, formattavalore(dett.ImpostaSostitutiva, 8));
                pdf.AggiuntiTesto(50, 44, formattavalore(dett.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                pdf.AggiuntiTesto(61, 44, formattavalore(dett.AssistenzaFiscaleSospesaContribSolid, 8));
                // The group at 46 fills four positions of the eleven-step grid and leaves 61
                // unused.
                pdf.AggiuntiTesto(17, 46, formattavalore(dett.CreditoIrpefNonRimborsato, 8));
                pdf.AggiuntiTesto(28, 46, formattavalore(dett.CreditoRegionaleNonRimborsato, 8));
                pdf.AggiuntiTesto(39, 46, formattavalore(dett.CreditoComunaleNonRimborsato, 8));
                pdf.AggiuntiTesto(50, 46, formattavalore(dett.CreditoCedolareNonRimborsato, 8));
                // The groups at 48 to 56 pass 10 and sit on a fourteen-step grid: 17, 31, 45 and
                // 59. The group at 56 fills only the first three positions.
                pdf.AggiuntiTesto(17, 48, formattavalore(dett.ImpostaLorda, 10));
                pdf.AggiuntiTesto(31, 48, formattavalore(dett.DetrazioniFamiliari, 10));
                pdf.AggiuntiTesto(45, 48, formattavalore(dett.DetrazioniFamiglieNumerose, 10));
                pdf.AggiuntiTesto(59, 48, formattavalore(dett.CreditoFamiglieNumerose, 10));
                pdf.AggiuntiTesto(17, 50, formattavalore(dett.CreditoFamiglieNumeroseNonRiconosciuto, 10));
                pdf.AggiuntiTesto(31, 50, formattavalore(dett.CreditoFamiglieNumeroseRecuperato, 10));
                pdf.AggiuntiTesto(45, 50, formattavalore(dett.DetrazioniLavoroDipendente, 10));
                pdf.AggiuntiTesto(59, 50, formattavalore(dett.DetrazioniOneri, 10));
                pdf.AggiuntiTesto(17, 52, formattavalore(dett.DetrazioniCanoniLocazione, 10));
                pdf.AggiuntiTesto(31, 52, formattavalore(dett.CreditoPerCanoni, 10));
                pdf.AggiuntiTesto(45, 52, formattavalore(dett.CreditoPerCanoniNonRiconosciuto, 10));
                pdf.AggiuntiTesto(59, 52, formattavalore(dett.CreditoPerCanoniRecuperato, 10));
                pdf.AggiuntiTesto(17, 54, formattavalore(dett.TotaleDetrazioni, 10));
                pdf.AggiuntiTesto(31, 54, formattavalore(dett.CreditoImpostaEstero, 10));
                pdf.AggiuntiTesto(45, 54, formattavalore(dett.AnnoRedditoEstero, 10));
                pdf.AggiuntiTesto(59, 54, formattavalore(dett.RedditoEstero, 10));
                pdf.AggiuntiTesto(17, 56, formattavalore(dett.ImpostaEstero, 10));
                pdf.AggiuntiTesto(31, 56, formattavalore(dett.ContibutiPrevCompEsclPunti1e2, 10));
                pdf.AggiuntiTesto(45, 56, formattavalore(dett.ContibutiPrevCompNonEsclPunti1e2, 10));
                // The group at second coordinate 60 has its own first coordinates, 17, 30, 42, 54
                // and 62, which match neither grid above. Every value in it passes 10.
                pdf.AggiuntiTesto(17, 60, formattavalore(dett.ContibutiPrevCompPrimaOccupazAnno, 10));
                pdf.AggiuntiTesto(30, 60, formattavalore(dett.ContibutiPrevCompEccedenti, 10));
                pdf.AggiuntiTesto(42, 60, formattavalore(dett.ContibutiPrevCompPrimaOccupazTotale, 10));
                pdf.AggiuntiTesto(54, 60, formattavalore(dett.Differenziale, 10));
                pdf.AggiuntiTesto(62, 60, formattavalore(dett.AnniResidui, 10));
                pdf.AggiuntiTesto(17, 62, formattavalore(dett.PrevCompFamiliariACarico, 10));
                // A family-member tax code is padded on the left to 16 characters, which keeps it
                // right-aligned in bridator boxes. An 11-character code gets 5 leading spaces, and a
                // 16-character code is printed as it is. The cast to object picks the object
                // overload of formattavalore. The null check is required because PadLeft cannot be
                // called on null.
                if (dett.CodiceFiscFamiliareACarico != null)
                    pdf.AggiuntiTesto(31, 62, formattavalore((object)dett.CodiceFiscFamiliareACarico.PadLeft(16), 10));
                pdf.AggiuntiTesto(46, 62, formattavalore(dett.TotaleOneriEsclusiPunti1e2, 10));
                pdf.AggiuntiTesto(58, 62, formattavalore(dett.TotaleOneriNoEsclusiPunti1e2, 10));
                pdf.AggiuntiTesto(17, 64, formattavalore(dett.TotaleOneriDetrazione, 10));
                pdf.AggiuntiTesto(31, 64, formattavalore(dett.ContributiEntiAssistenziali, 10));
                // Unlike the family-member code before it, this code is written straight after
                // PadLeft(16), with no formattavalore step. For example, an 11-character code
                // prints with five leading spaces. A null code leaves the field without text.
                if (dett.CodiceFiscaleEnti != null)
                    pdf.AggiuntiTesto(43, 64, dett.CodiceFiscaleEnti.PadLeft(16));
                // These two values use the formattavalore overload with no second argument, as
                // many flag-like values further down do. CasiParticolari passes 1.
                pdf.AggiuntiTesto(58, 64, formattavalore(dett.AssicurazioniSanitarie));
                pdf.AggiuntiTesto(62, 64, formattavalore(dett.ApplicazioneMaggioreRitenuta));
                pdf.AggiuntiTesto(68, 64, formattavalore(dett.CasiParticolari, 1));
                pdf.AggiuntiTesto(17, 66, formattavalore(dett.ContributoSolidarieta, 10));
                pdf.AggiuntiTesto(30, 66, formattavalore(dett.ContributoSolidarietaSospeso, 10));
                // GiorniMarittimi passes 3, like the day counts at second coordinate 28, but it is
                // not capped the way GiorniDetrazioni is.
                pdf.AggiuntiTesto(46, 66, formattavalore(dett.GiorniMarittimi, 3));
                // Second page. Every page after the first repeats the payee tax code and the
                // progressive number at the top, so each sheet can be identified on bridator own. The
                // same three lines appear after every NuovaPagina call, and they should be kept in
                // step.
                pdf.NuovaPagina();
                // When the payee has no tax code, the header cell gets no text. The page is still
                // produced, and the progressive number beside it is still written.
                if (anagraficapercipiente.CodiceFiscale != null)
                    pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                // On this page and each later one, the progressive number goes through
                // formattavalore with 4, not through scrivalternato with 8 as on page one.
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                // Page two holds more income values, then the other-substitute, productivity,
                // title and separate-taxation groups, and the TFR groups from second coordinate 38
                // down to 66.
                pdf.AggiuntiTesto(17, 6, formattavalore(dett.AltriRedditi, 10));
                pdf.AggiuntiTesto(29, 6, formattavalore(dett.AbitazionePrincipale, 10));
                pdf.AggiuntiTesto(39, 6, formattavalore(dett.PeriodoPensione, 3));
                // The exempt-income code is written as stored. The amount next to it passes 8.
                pdf.AggiuntiTesto(45, 6, dett.RedditiEsentiCodice);
                pdf.AggiuntiTesto(48, 6, formattavalore(dett.RedditiEsenti, 8));
                pdf.AggiuntiTesto(56, 6, formattavalore(dett.AnnoBonusStockOption, 4));
                pdf.AggiuntiTesto(62, 6, formattavalore(dett.EccedenzaBonusStockOption, 4));
                // The groups at second coordinates 9, 13 and 15 place their 8-argument amounts at
                // first coordinates 18, 28, 39, 50 and 61.
                pdf.AggiuntiTesto(18, 9, formattavalore(dett.IrpefPost2802AnnoPrec, 8));
                pdf.AggiuntiTesto(28, 9, formattavalore(dett.IrpefPost2802, 8));
                pdf.AggiuntiTesto(39, 9, formattavalore(dett.IrpefDaVersare, 8));
                pdf.AggiuntiTesto(50, 9, formattavalore(dett.RedditoCompresoPunto1, 8));
                pdf.AggiuntiTesto(61, 9, formattavalore(dett.RedditoCompresoPunto2, 8));
                // Values that are already strings, such as this tax code and the two type codes
                // after it, go to AggiuntiTesto directly. They get no formatting or padding, so
                // their text appears exactly as stored.
                pdf.AggiuntiTesto(18, 11, dett.CodiceFiscaleAltro);
                pdf.AggiuntiTesto(44, 11, dett.TipoPassaggio);
                pdf.AggiuntiTesto(46, 11, dett.TipoReddito);
                pdf.AggiuntiTesto(50, 11, formattavalore(dett.RedditoConguagliato, 8));
                pdf.AggiuntiTesto(61, 11, formattavalore(dett.StraordinarioConguagliato, 8));
                pdf.AggiuntiTesto(18, 13, formattavalore(dett.RitenuteAltro, 8));
                pdf.AggiuntiTesto(28, 13, formattavalore(dett.RitenuteSospeseAltro, 8));
                pdf.AggiuntiTesto(39, 13, formattavalore(dett.ImpostaSostitutivaAltro, 8));
                pdf.AggiuntiTesto(50, 13, formattavalore(dett.ImpostaSostitutivaSospesaAltro, 8));
                pdf.AggiuntiTesto(61, 13, formattavalore(dett.AddizionaleRegionaleAltro, 8));
                pdf.AggiuntiTesto(18, 15, formattavalore(dett.AddizionaleRegionaleSospesaAltro, 8));
                pdf.AggiuntiTesto(28, 15, formattavalore(dett.AddizionaleComunaleAccontoAltro, 8));
                pdf.AggiuntiTesto(39, 15, formattavalore(dett.AddizionaleComunaleSaldoAltro, 8));
                pdf.AggiuntiTesto(50, 15, formattavalore(dett.AddizionaleComunaleSospesaAltro, 8));
                pdf.AggiuntiTesto(61, 15, formattavalore(dett.AddizionaleComunaleAccontoSospesaAltro, 8));
                // The productivity groups at 18 to 22 mix amounts passing 8, a tax code written as
                // stored, and two values that use the overload with no second argument.
                pdf.AggiuntiTesto(17, 18, formattavalore(dett.IncrementoProdTotaleRedditi, 8));
                pdf.AggiuntiTesto(30, 18, formattavalore(dett.IncrementoProdTotaleRitenute, 8));
                pdf.AggiuntiTesto(43, 18, formattavalore(dett.IncrementoProdRitenuteSospese, 8));
                pdf.AggiuntiTesto(55, 18, formattavalore(dett.IncrementoProdVedereIstruzioni));
                pdf.AggiuntiTesto(61, 18, formattavalore(dett.IncrementoProdRedditiNonImponibili, 8));
                pdf.AggiuntiTesto(18, 20, dett.IncrementoProdCodiceFiscaleAltro);
                pdf.AggiuntiTesto(37, 20, formattavalore(dett.IncrementoProdRedditiAltro, 8));
                pdf.AggiuntiTesto(50, 20, formattavalore(dett.IncrementoProdRitenuteAltro, 8));
                pdf.AggiuntiTesto(61, 20, formattavalore(dett.IncrementoProdRitenuteSospeseAltro, 8));
                pdf.AggiuntiTesto(18, 22, formattavalore(dett.IncrementoProdVedereIstruzioniAltro));
                pdf.AggiuntiTesto(26, 22, formattavalore(dett.IncrementoProdRedditiNonImpAltro, 8));
                pdf.AggiuntiTesto(17, 25, formattavalore(dett.TitoloImpostaTotaleRedditi, 8));
                pdf.AggiuntiTesto(29, 25, formattavalore(dett.TitoloImpostaTotaleRitenute, 8));
                pdf.AggiuntiTesto(40, 25, formattavalore(dett.TitoloImpostaTotaleAddizionaleRegionale, 8));
                pdf.AggiuntiTesto(51, 25, formattavalore(dett.TitoloImpostaTotaleIrpefSospesa, 8));
                pdf.AggiuntiTesto(62, 25, formattavalore(dett.TitoloImpostaAddRegSospesa, 8));
                // The causale passes 1. The title code on the same line is a string and is written
                // as stored.
                pdf.AggiuntiTesto(18, 27, formattavalore(dett.TitoloImpostaCausale, 1));
                pdf.AggiuntiTesto(23, 27, formattavalore(dett.TitoloImpostaRedditiAltro, 8));
                pdf.AggiuntiTesto(34, 27, dett.TitoloImpostaTitolo);
                pdf.AggiuntiTesto(40, 27, formattavalore(dett.TitoloImpostaRitenuteAltro, 8));
                pdf.AggiuntiTesto(51, 27, formattavalore(dett.TitoloImpostaAddizRegionaleAltro, 8));
                pdf.AggiuntiTesto(62, 27, formattavalore(dett.TitoloImpostaRitenuteSospeseAltro, 8));
                pdf.AggiuntiTesto(18, 29, formattavalore(dett.TitoloImpostaAddizRegSospesaAltro, 8));
                // Years and months sit in adjacent cells at 28 and 30, and each passes 2. The rate
                // at 36 passes 8.
                pdf.AggiuntiTesto(28, 29, formattavalore(dett.TitoloImpostaAnniPartecipazione, 2));
                pdf.AggiuntiTesto(30, 29, formattavalore(dett.TitoloImpostaMesiPartecipazione, 2));
                pdf.AggiuntiTesto(36, 29, formattavalore(dett.TitoloImpostaAliquota, 8));
                pdf.AggiuntiTesto(44, 29, formattavalore(dett.TitoloImpostaAnticReintegrate, 6));
                pdf.AggiuntiTesto(55, 29, dett.TitoloImpostaCodiceFiscale);
                // In the separate-taxation groups at 31 to 35, amounts mostly pass 8, year-like
                // values pass 4, and the other substitute's tax code is a plain string.
                pdf.AggiuntiTesto(18, 31, formattavalore(dett.TassSeparataCompensiDetrazioni, 8));
                pdf.AggiuntiTesto(30, 31, formattavalore(dett.TassSeparataCompensiNoDetrazioni, 8));
                pdf.AggiuntiTesto(42, 31, formattavalore(dett.TassSeparataRitenute, 8));
                pdf.AggiuntiTesto(57, 31, formattavalore(dett.TassSeparataRitenuteSospese, 8));
                pdf.AggiuntiTesto(15, 33, formattavalore(dett.TassSeparataAnnoSuccessione, 4));
                pdf.AggiuntiTesto(30, 33, formattavalore(dett.TassSeparataCompensiAltroDetrazioni, 4));
                pdf.AggiuntiTesto(42, 33, formattavalore(dett.TassSeparataCompensiAltroNoDetrazioni, 8));
                pdf.AggiuntiTesto(57, 33, formattavalore(dett.TassSeparataRitentuteAltro, 8));
                pdf.AggiuntiTesto(18, 35, formattavalore(dett.TassSeparataRitentuteAltroSospese, 8));
                pdf.AggiuntiTesto(30, 35, formattavalore(dett.TassSeparataDetrazioniAltro, 8));
                pdf.AggiuntiTesto(39, 35, formattavalore(dett.TassSeparataPeriodoImpostaAltro, 4));
                pdf.AggiuntiTesto(55, 35, dett.TassSeparataCodiceFiscaleAltro);
                // The TFR groups start here. Amounts on the lines at 38 and 40 pass 8 and use the
                // same 18, 28, 39, 50, 61 grid as above. The line at 42 uses only its first three
                // positions.
                pdf.AggiuntiTesto(18, 38, formattavalore(dett.TFRSommeAnno, 8));
                pdf.AggiuntiTesto(28, 38, formattavalore(dett.TFRAccontiAnno, 8));
                pdf.AggiuntiTesto(39, 38, formattavalore(dett.TFRDetrazioniAnno, 8));
                pdf.AggiuntiTesto(50, 38, formattavalore(dett.TFRRitenuteAnno, 8));
                pdf.AggiuntiTesto(61, 38, formattavalore(dett.TFRRitenuteSospeseAnno, 8));
                pdf.AggiuntiTesto(18, 40, formattavalore(dett.TFRRitenuteAnniPrecedenti, 8));
                pdf.AggiuntiTesto(28, 40, formattavalore(dett.TFRRitenuteAnniPrecedentiSospese, 8));
                pdf.AggiuntiTesto(39, 40, formattavalore(dett.TFRQuoteSpettanti2122, 8));
                pdf.AggiuntiTesto(50, 40, formattavalore(dett.TFRAccantonamentoAl2000, 8));
                pdf.AggiuntiTesto(61, 40, formattavalore(dett.TFRAccantonamentoDal2001, 8));
                pdf.AggiuntiTesto(18, 42, formattavalore(dett.TFRVersatoAlFondoAl2000, 8));
                pdf.AggiuntiTesto(28, 42, formattavalore(dett.TFRVersatoAlFondoDal2001, 8));
                pdf.AggiuntiTesto(39, 42, formattavalore(dett.TFRVersatoAlFondoDal2007, 8));
                // The start and end dates use the formattavalore overload with no second argument.
                // Their text layout therefore comes from that overload, not from an explicit
                // format string like the one used for DataIscrizioneFondo.
                pdf.AggiuntiTesto(17, 46, formattavalore(dett.TFRDataInizioRapportoLavoro));
                pdf.AggiuntiTesto(28, 46, formattavalore(dett.TFRDataCessazioneRapportoLavoro));
                pdf.AggiuntiTesto(39, 46, formattavalore(dett.TFRQuotaEccedente, 8));
                pdf.AggiuntiTesto(50, 46, formattavalore(dett.TFRGiorniSospensione, 3));
                pdf.AggiuntiTesto(55, 46, formattavalore(dett.TFRswTempoDeterminato));
                pdf.AggiuntiTesto(58, 46, dett.TFRCodiceFiscaleOperazioniStraordinarie);
                // Year and month values alternate at first coordinates three apart (16, 19, 23,
                // 26, 29, 32), each passing 2. The part-time percentage passes 5, and the title
                // code at 53 is written as stored.
                pdf.AggiuntiTesto(16, 50, formattavalore(dett.TFRAnniCommisurazione, 2));
                pdf.AggiuntiTesto(19, 50, formattavalore(dett.TFRMesiCommisurazione, 2));
                pdf.AggiuntiTesto(23, 50, formattavalore(dett.TFRAnnoConvenzionale, 2));
                pdf.AggiuntiTesto(26, 50, formattavalore(dett.TFRMesiConvenzionale, 2));
                pdf.AggiuntiTesto(29, 50, formattavalore(dett.TFRAnniPartTime, 2));
                pdf.AggiuntiTesto(32, 50, formattavalore(dett.TFRMesiPartTime, 2));
                pdf.AggiuntiTesto(35, 50, formattavalore(dett.TFRPercentualePartTime, 5));
                pdf.AggiuntiTesto(43, 50, formattavalore(dett.TFRIndennitaEquipollenteErogata, 2));
                pdf.AggiuntiTesto(53, 50, dett.TFRTitoloIndennitaEquipollenteErogata);
                pdf.AggiuntiTesto(55, 50, formattavalore(dett.TFRIndennitaEquipollenteRata, 2));
                pdf.AggiuntiTesto(57, 50, formattavalore(dett.TFRIndennitaEquipollenteTipoRata, 2));
                pdf.AggiuntiTesto(62, 50, formattavalore(dett.TFRIndennitaEquipollenteAnniPrecedenti, 2));
                pdf.AggiuntiTesto(17, 54, formattavalore(dett.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(21, 54, formattavalore(dett.TFRAltreIndennitaErogate, 10));
                pdf.AggiuntiTesto(34, 54, dett.TFRAltreIndennitaErogateTitolo);
                pdf.AggiuntiTesto(35, 54, formattavalore(dett.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                pdf.AggiuntiTesto(49, 54, formattavalore(dett.TFRAltreIndennitaAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(55, 54, dett.TFRAltreIndennitaCodFiscaleSostituto);
                pdf.AggiuntiTesto(16, 59, formattavalore(dett.TFR2000IndEquipAnniCommisurazione, 2));
                pdf.AggiuntiTesto(19, 59, formattavalore(dett.TFR2000IndEquipMesiCommisurazione, 2));
                pdf.AggiuntiTesto(24, 59, formattavalore(dett.TFR2000IndEquipAnniConvenzionali, 2));
                pdf.AggiuntiTesto(27, 59, formattavalore(dett.TFR2000IndEquipMesiConvenzionali, 2));
                pdf.AggiuntiTesto(30, 59, formattavalore(dett.TFR2000IndEquipAnniPartTime, 2));
                pdf.AggiuntiTesto(33, 59, formattavalore(dett.TFR2000IndEquipMesiiPartTime, 2));
                pdf.AggiuntiTesto(36, 59, formattavalore(dett.TFR2000IndEquipPercentualePartTime, 5));
                // The matured and paid amounts pass 8. The payment title at 63 is a string, and
                // the instalment number and type pass 2.
                pdf.AggiuntiTesto(43, 59, formattavalore(dett.TFR2000IndEquipAmmontareMaturato, 8));
                pdf.AggiuntiTesto(53, 59, formattavalore(dett.TFR2000IndEquipAmmontareErogato, 8));
                pdf.AggiuntiTesto(63, 59, dett.TFR2000IndEquipAmmontareErogatoTitolo);
                pdf.AggiuntiTesto(65, 59, formattavalore(dett.TFR2000IndEquipRata, 2));
                pdf.AggiuntiTesto(68, 59, formattavalore(dett.TFR2000IndEquipTipoRata, 2));
                pdf.AggiuntiTesto(18, 62, formattavalore(dett.TFR2000IndEquipAmmontareErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(30, 62, formattavalore(dett.TFR2000IndEquipAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(37, 62, formattavalore(dett.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                pdf.AggiuntiTesto(48, 62, formattavalore(dett.TFR2000IndEquiPercentualeDestinatoAFondo, 5));
                pdf.AggiuntiTesto(57, 62, formattavalore(dett.TFR2000IndEquipRiduzioniFondo, 8));
                pdf.AggiuntiTesto(18, 66, formattavalore(dett.TFR2000AltreIndenAmmontareErogato, 8));
                pdf.AggiuntiTesto(28, 66, dett.TFR2000AltreIndenAmmontareErogatoTitolo);
                pdf.AggiuntiTesto(32, 66, formattavalore(dett.TFR2000AltreIndenAmmontErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(41, 66, formattavalore(dett.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(50, 66, dett.TFR2000AltreIndenCodFiscSostituto);
                pdf.NuovaPagina();
                // Page three covers the TFR accrued from 2001, the lump-sum groups, summary TFR
                // values and deceased-worker codes. It ends with the notes and the dependants
                // block.
                if (anagraficapercipiente.CodiceFiscale != null)
                    pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                // The employer and treasury-fund flags use the overload with no second argument.
                // The employer tax code after them is padded to 16 and skipped when null.
                pdf.AggiuntiTesto(17, 9, formattavalore(dett.TFR2001DatoreLavoro));
                pdf.AggiuntiTesto(23, 9, formattavalore(dett.TFR2001FondoTesoreria));
                if (dett.TFR2001CFDatoreLavoro != null)
                    pdf.AggiuntiTesto(32, 9, dett.TFR2001CFDatoreLavoro.PadLeft(16));
                // The post-2001 years, months and percentage follow the same 2, 2, 5 pattern as
                // the 2000 group on page two, but at different first coordinates.
                pdf.AggiuntiTesto(17, 12, formattavalore(dett.TFR2001IndEquipAnniCommisurazione, 2));
                pdf.AggiuntiTesto(19, 12, formattavalore(dett.TFR2001IndEquipMesiCommisurazione, 2));
                pdf.AggiuntiTesto(26, 12, formattavalore(dett.TFR2001IndEquipAnniConvenzionali, 2));
                pdf.AggiuntiTesto(29, 12, formattavalore(dett.TFR2001IndEquipMesiiConvenzionali, 2));
                pdf.AggiuntiTesto(36, 12, formattavalore(dett.TFR2001IndEquipAnniPartTime, 2));
                pdf.AggiuntiTesto(39, 12, formattavalore(dett.TFR2001IndEquipMesiPartTime, 2));
                pdf.AggiuntiTesto(42, 12, formattavalore(dett.TFR2001IndEquipPercentualePartTime, 5));
                pdf.AggiuntiTesto(52, 12, formattavalore(dett.TFR2001IndEquipImportoMaturato, 8));
                pdf.AggiuntiTesto(62, 12, formattavalore(dett.TFR2001IndEquipAmmontareErogato, 8));
                pdf.AggiuntiTesto(17, 15, dett.TFR2001IndEquipAmmontareErogatoTitolo);
                pdf.AggiuntiTesto(20, 15, formattavalore(dett.TFR2001IndEquipAmmontareErogRata, 1));
                pdf.AggiuntiTesto(22, 15, formattavalore(dett.TFR2001IndEquipAmmontareErogTipoRata, 1));
                pdf.AggiuntiTesto(29, 15, formattavalore(dett.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(52, 15, formattavalore(dett.TFR2001IndEquipAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(62, 15, formattavalore(dett.TFR2001IndEquipAmmontareDestinatoFondo, 8));
                pdf.AggiuntiTesto(18, 19, formattavalore(dett.TFR2001AltreIndenAmmontareErogato, 8));
                pdf.AggiuntiTesto(28, 19, dett.TFR2001AltreIndenAmmontareErogatoTitoli);
                pdf.AggiuntiTesto(32, 19, formattavalore(dett.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(42, 19, formattavalore(dett.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(54, 19, dett.TFR2001IncentivoEsodoCodFiscSostituto);
                // In the lump-sum group, the nature, years and months pass 1 each, amounts pass 8,
                // and the year of last payment passes 4. Title and substitute codes are strings
                // written as stored.
                pdf.AggiuntiTesto(17, 24, formattavalore(dett.FormaCapitaleNaturaIscritto, 1));
                pdf.AggiuntiTesto(26, 24, formattavalore(dett.FormaCapitaleAnniContribuzione, 1));
                pdf.AggiuntiTesto(28, 24, formattavalore(dett.FormaCapitaleMesiContribuzione, 1));
                pdf.AggiuntiTesto(39, 24, formattavalore(dett.FormaCapitaleAmmontareErogato, 8));
                pdf.AggiuntiTesto(54, 24, dett.FormaCapitaleAmmontareErogatoTitolo);
                pdf.AggiuntiTesto(62, 24, formattavalore(dett.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(16, 27, formattavalore(dett.FormaCapitaleAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(29, 27, dett.FormaCapitaleCodiceFiscaleSostituto);
                pdf.AggiuntiTesto(54, 27, formattavalore(dett.FormaCapitaleCasella478, 1));
                pdf.AggiuntiTesto(62, 27, formattavalore(dett.FormaCapitaleTFRDestinatoFondo, 8));
                pdf.AggiuntiTesto(17, 31, formattavalore(dett.FormaCapitale2001AnniContribuzione, 2));
                pdf.AggiuntiTesto(19, 31, formattavalore(dett.FormaCapitale2001MesiContribuzione, 2));
                pdf.AggiuntiTesto(26, 31, formattavalore(dett.FormaCapitale2001AmmontareErogato, 8));
                pdf.AggiuntiTesto(36, 31, dett.FormaCapitale2001AmmontareErogatoTitolo);
                pdf.AggiuntiTesto(41, 31, formattavalore(dett.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(51, 31, formattavalore(dett.FormaCapitale2001AnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(59, 31, formattavalore(dett.FormaCapitale2001RedditiGiaAssoggettati, 8));
                pdf.AggiuntiTesto(69, 31, formattavalore(dett.FormaCapitale2001VecchiIscritti));
                pdf.AggiuntiTesto(18, 35, formattavalore(dett.FormaCapitaleRetribuzioneBiennio, 8));
                pdf.AggiuntiTesto(28, 35, formattavalore(dett.FormaCapitaleAliquota, 5));
                pdf.AggiuntiTesto(50, 35, formattavalore(dett.TFRRapportiCessatiErogazione, 8));
                pdf.AggiuntiTesto(61, 35, formattavalore(dett.TFRRapportiCessatiTotaleImponibile, 8));
                pdf.AggiuntiTesto(18, 39, formattavalore(dett.TFRDatiRiepilogativiRedditoRiferimento, 8));
                pdf.AggiuntiTesto(35, 39, formattavalore(dett.TFRDatiRiepilogativiVedereIstruzioni));
                // The two rates pass 5, as the part-time percentages do. Each rate is followed by
                // a clause code written as stored.
                pdf.AggiuntiTesto(37, 39, formattavalore(dett.TFRDatiRiepilogativiAliquota1, 5));
                pdf.AggiuntiTesto(43, 39, dett.TFRDatiRiepilogativiClausola1);
                pdf.AggiuntiTesto(45, 39, formattavalore(dett.TFRDatiRiepilogativiAliquota2, 5));
                pdf.AggiuntiTesto(51, 39, dett.TFRDatiRiepilogativiClausola2);
                pdf.AggiuntiTesto(60, 39, formattavalore(dett.TFRDatiRiepilogativiRiduzioni, 8));
                pdf.AggiuntiTesto(18, 42, formattavalore(dett.TFRDatiRiepilogativiTotaleImponibile, 8));
                pdf.AggiuntiTesto(28, 42, formattavalore(dett.TFRDatiRiepilogativiImpostaComplessiva, 8));
                pdf.AggiuntiTesto(39, 42, formattavalore(dett.TFRDatiRiepilogativiDetrazioniImposta, 8));
                pdf.AggiuntiTesto(50, 42, formattavalore(dett.TFRDatiRiepilogativiDetrazioni200308, 8));
                pdf.AggiuntiTesto(61, 42, formattavalore(dett.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                pdf.AggiuntiTesto(18, 45, formattavalore(dett.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                pdf.AggiuntiTesto(28, 45, formattavalore(dett.TFRDatiRiepilogativiRitenute, 8));
                pdf.AggiuntiTesto(39, 45, formattavalore(dett.TFRDatiRiepilogativiRitenuteSospese, 8));
                pdf.AggiuntiTesto(50, 45, formattavalore(dett.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                pdf.AggiuntiTesto(61, 45, formattavalore(dett.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                // The group at second coordinate 49 fills only first coordinates 18, 39 and 61.
                pdf.AggiuntiTesto(18, 49, formattavalore(dett.TFRDatiRiepilogativiCompensaz332003, 8));
                pdf.AggiuntiTesto(39, 49, formattavalore(dett.TFRDatiRiepilogativiCompensazPost2007, 8));
                pdf.AggiuntiTesto(61, 49, formattavalore(dett.TFRDatiRiepilogativiRivalAssoggettate, 8));
                // The deceased-worker and entitled-party codes are strings written as stored. The
                // share amount passes 8.
                pdf.AggiuntiTesto(16, 53, dett.CodiceFiscaleDipendenteDeceduto);
                pdf.AggiuntiTesto(38, 53, dett.CodiceFiscaleAventeDiritto);
                pdf.AggiuntiTesto(61, 53, formattavalore(dett.QuotaSpettanteIndennitaErogate, 8));
                // Notes go only into the block of the row whose Rigo is 1. If no row of the header
                // has Rigo 1, no notes are printed. If several rows do, each of their blocks gets
                // the full list.
                if (dett.Rigo == 1)
                {
                    // The notes are read through provider by header Id each time this branch runs.
                    // An empty collection writes nothing.
                    ObservableCollection<Annotazioni770> annot = provider.GetAnnotazioni(progressivo.Id);
                    // i counts notes from 1, so the first note falls in case 1 of the switch. The
                    // first slot used is therefore 19, not 17.
                    int i = 1;
                    int riga = 0;
                    foreach (Annotazioni770 annotazione in annot)
                    {
                        // i % 20 picks the first coordinate from a fixed list of twenty values
                        // that step by 2 or 3. Note 1 gives 19, note 2 gives 22, note 19 gives 68,
                        // note 20 gives remainder 0 and so 17, and note 21 gives 19 again. Because
                        // i is at least 1, the remainder is always 0 to 19. Every case sets riga,
                        // so it never stays at 0.
                        switch (i % 20)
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
                        // The second coordinate moves on by 2 for each group of 20 notes. Notes 1
                        // to 19 use 55, notes 20 to 39 use 57, and note 40 onward uses 59. Note 20
                        // is placed with the second group, while bridator first coordinate (17, from
                        // case 0) is the first slot in the list. The three ranges together cover
                        // every i of 1 or more, so colonna is never left at 0.
                        int colonna = 0;
                        if (i < 20)
                            colonna = 55;
                        if (i > 19 && i < 40)
                            colonna = 57;
                        if (i > 39)
                            colonna = 59;
                        // Only the note's Codice is printed. Its position comes from the switch
                        // and the range checks above.
                        pdf.AggiuntiTesto(riga, colonna, annotazione.Codice);
                        // i moves on after the write, so the next note's slot is chosen from the
                        // next count.
                        i++;

                    }
                }
                // The dependants block follows the notes on the same page, at second coordinates
                // 62 to 65. It is written for every row, whatever its Rigo.
                pdf.AggiuntiTesto(18, 62, formattavalore(dett.FamiliariswConiuge));
                pdf.AggiuntiTesto(32, 62, dett.FamiliariConiugeCodiceFiscale);
                pdf.AggiuntiTesto(54, 62, formattavalore(dett.FamiliariConiugeMesiCarico, 2));
                // The first-child line and the other-dependant line share their layout: the tax
                // code at 32, months at 54 (2), the under-three flag at 58 (2), the percentage at
                // 62 (5), and the alternative percentage at 66 with no second argument.
                pdf.AggiuntiTesto(18, 63, formattavalore(dett.FamiliariswPrimoFiglio));
                pdf.AggiuntiTesto(27, 63, formattavalore(dett.FamiliariswPrimoFiglioDisabile));
                pdf.AggiuntiTesto(32, 63, dett.FamiliariPrimoFiglioCodiceFiscale);
                pdf.AggiuntiTesto(54, 63, formattavalore(dett.FamiliariPrimoFiglioMesiCarico, 2));
                pdf.AggiuntiTesto(58, 63, formattavalore(dett.FamiliariPrimoFiglioswMinore3anni, 2));
                pdf.AggiuntiTesto(62, 63, formattavalore(dett.FamiliariPrimoFiglioPercDetrazione, 5));
                pdf.AggiuntiTesto(66, 63, formattavalore(dett.FamiliariPrimoFiglioPercDetraAlternativa));
                pdf.AggiuntiTesto(18, 64, formattavalore(dett.FamiliariAltroswFiglio));
                pdf.AggiuntiTesto(23, 64, formattavalore(dett.FamiliariAltroswAltroFamiliare));
                pdf.AggiuntiTesto(27, 64, formattavalore(dett.FamiliariAltroswDisabile));
                pdf.AggiuntiTesto(32, 64, dett.FamiliariAltroCodiceFiscale);
                pdf.AggiuntiTesto(54, 64, formattavalore(dett.FamiliariAltroMesiCarico, 2));
                pdf.AggiuntiTesto(58, 64, formattavalore(dett.FamiliariAltroswMinore3Anni, 2));
                pdf.AggiuntiTesto(62, 64, formattavalore(dett.FamiliariAltroPercDetrazione, 5));
                pdf.AggiuntiTesto(66, 64, formattavalore(dett.FamiliariAltroPercDetraAlternativa));
                pdf.AggiuntiTesto(49, 65, formattavalore(dett.FamiiliariPercentualeFamiglieNumerose, 5));
                pdf.NuovaPagina();
                // Page four holds the social-security group, the public-sector fund group, the
                // INAIL values, and the first settlement groups.
                if (anagraficapercipiente.CodiceFiscale != null)
                    pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                // The company registration number is written as stored. The two entity flags use
                // the overload with no second argument, and the three amounts pass 8.
                pdf.AggiuntiTesto(16, 7, dett.DatiPrevidenzialiMatricolaAzienda);
                pdf.AggiuntiTesto(30, 7, formattavalore(dett.DatiPrevidenzialiswINPS));
                pdf.AggiuntiTesto(34, 7, formattavalore(dett.DatiPrevidenzialiswAltroEnte));
                pdf.AggiuntiTesto(41, 7, formattavalore(dett.DatiPrevidenzialiImponibilePrevidenziale, 8));
                pdf.AggiuntiTesto(52, 7, formattavalore(dett.DatiPrevidenzialiImponibileIVS, 8));
                pdf.AggiuntiTesto(63, 7, formattavalore(dett.DatiPrevidenzialiContributiTrattenuti, 8));
                // The month boxes at second coordinate 10 use an AggiuntiTesto overload with three
                // extra arguments for the all-months box and for months 01, 03, 04, 05, 09 and 10.
                // The other months use the plain call. The first extra argument differs by box: 2,
                // 1, -1 or -2. The line at 16 repeats exactly the same pattern of overloads and
                // arguments at the same first coordinates.
                pdf.AggiuntiTesto(47, 10, formattavalore(dett.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                pdf.AggiuntiTesto(50, 10, formattavalore(dett.DatiPrevidenzialiswUniemens01), 1, 0, false);
                pdf.AggiuntiTesto(52, 10, formattavalore(dett.DatiPrevidenzialiswUniemens02));
                pdf.AggiuntiTesto(54, 10, formattavalore(dett.DatiPrevidenzialiswUniemens03), -1, 0, false);
                pdf.AggiuntiTesto(56, 10, formattavalore(dett.DatiPrevidenzialiswUniemens04), -2, 0, false);
                pdf.AggiuntiTesto(57, 10, formattavalore(dett.DatiPrevidenzialiswUniemens05), 2, 0, false);
                pdf.AggiuntiTesto(59, 10, formattavalore(dett.DatiPrevidenzialiswUniemens06));
                pdf.AggiuntiTesto(61, 10, formattavalore(dett.DatiPrevidenzialiswUniemens07));
                pdf.AggiuntiTesto(63, 10, formattavalore(dett.DatiPrevidenzialiswUniemens08));
                pdf.AggiuntiTesto(65, 10, formattavalore(dett.DatiPrevidenzialiswUniemens09), -2, 0, false);
                pdf.AggiuntiTesto(66, 10, formattavalore(dett.DatiPrevidenzialiswUniemens10), 2, 0, false);
                pdf.AggiuntiTesto(68, 10, formattavalore(dett.DatiPrevidenzialiswUniemens11));
                pdf.AggiuntiTesto(70, 10, formattavalore(dett.DatiPrevidenzialiswUniemens12));
                // The collaborator amounts sit at first coordinates 18, 32, 46 and 59, and each
                // passes 8.
                pdf.AggiuntiTesto(18, 13, formattavalore(dett.DatiPrevidCollaboratoriCompensi, 8));
                pdf.AggiuntiTesto(32, 13, formattavalore(dett.DatiPrevidCollaboratoriContributiDovuti, 8));
                pdf.AggiuntiTesto(46, 13, formattavalore(dett.DatiPrevidCollaboratoriContributiTratten, 8));
                pdf.AggiuntiTesto(59, 13, formattavalore(dett.DatiPrevidCollaboratoriContributiVersati, 8));
                pdf.AggiuntiTesto(47, 16, formattavalore(dett.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                pdf.AggiuntiTesto(50, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                pdf.AggiuntiTesto(52, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab02));
                pdf.AggiuntiTesto(54, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab03), -1, 0, false);
                pdf.AggiuntiTesto(56, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                pdf.AggiuntiTesto(57, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                pdf.AggiuntiTesto(59, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab06));
                pdf.AggiuntiTesto(61, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab07));
                pdf.AggiuntiTesto(63, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab08));
                pdf.AggiuntiTesto(65, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                pdf.AggiuntiTesto(66, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                pdf.AggiuntiTesto(68, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab11));
                pdf.AggiuntiTesto(70, 16, formattavalore(dett.DatiPrevidenzialiswMesiCollab12));
                // The three identifiers are strings written as stored. The fund values after them
                // pass 1 or 4. The amounts at 23 and 26 pass 8 and use the 17, 28, 39, 50, 61
                // grid.
                pdf.AggiuntiTesto(16, 20, dett.INPDAPCodiceFiscaleAmministrazione);
                pdf.AggiuntiTesto(34, 20, dett.INPDAPCodiceIdentificativo);
                pdf.AggiuntiTesto(45, 20, dett.INPDAPCodiceIdentificativoMEF);
                pdf.AggiuntiTesto(52, 20, formattavalore(dett.INPDAPCassaPensionistica, 1));
                pdf.AggiuntiTesto(55, 20, formattavalore(dett.INPDAPCassaPrevidenziale, 4));
                pdf.AggiuntiTesto(60, 20, formattavalore(dett.INPDAPCassaCredito, 1));
                pdf.AggiuntiTesto(62, 20, formattavalore(dett.INPDAPCassaENPDEP, 1));
                pdf.AggiuntiTesto(66, 20, formattavalore(dett.INPDAPAnnoRiferimento, 1));
                pdf.AggiuntiTesto(17, 23, formattavalore(dett.INPDAPImponibilePensionistico, 8));
                pdf.AggiuntiTesto(28, 23, formattavalore(dett.INPDAPContributiPensionistici, 8));
                pdf.AggiuntiTesto(39, 23, formattavalore(dett.INPDAPImponibiliiTFS, 8));
                pdf.AggiuntiTesto(50, 23, formattavalore(dett.INPDAPContributiTFS, 8));
                pdf.AggiuntiTesto(61, 23, formattavalore(dett.INPDAPImponibileTFR, 8));
                pdf.AggiuntiTesto(17, 26, formattavalore(dett.INPDAPContributiTFR, 8));
                pdf.AggiuntiTesto(28, 26, formattavalore(dett.INPDAPImponibileCassaCredito, 8));
                pdf.AggiuntiTesto(39, 26, formattavalore(dett.INPDAPContributiCassaCredito, 8));
                pdf.AggiuntiTesto(50, 26, formattavalore(dett.INPDAPImponibileENPDEP, 8));
                pdf.AggiuntiTesto(61, 26, formattavalore(dett.INPDAPContributiENPDEP, 8));
                pdf.AggiuntiTesto(17, 29, dett.INAILQualifica);
                // The PAT code is written through scrivalternato with 11 only when it has text.
                // Both null and an empty string skip it.
                if (!string.IsNullOrEmpty(dett.INAILPAT))
                    pdf.AggiuntiTesto(20, 29, scrivalternato(dett.INAILPAT, 11));
                // Only the day and month of the INAIL start date are printed, each in bridator own
                // two-wide field. For example, 7 September prints 7 and 9. The year is not written
                // anywhere. The object cast picks the object overload of formattavalore.
                if (dett.INAILDataInizio.HasValue)
                {
                    pdf.AggiuntiTesto(43, 29, formattavalore((object)dett.INAILDataInizio.Value.Day, 2));
                    pdf.AggiuntiTesto(46, 29, formattavalore((object)dett.INAILDataInizio.Value.Month, 2));
                }
                // The end date follows the same rule as the start date: only day and month are
                // printed, and both are skipped together when the date is null.
                if (dett.INAILDataIFine.HasValue)
                {
                    pdf.AggiuntiTesto(51, 29, formattavalore((object)dett.INAILDataIFine.Value.Day, 2));
                    pdf.AggiuntiTesto(54, 29, formattavalore((object)dett.INAILDataIFine.Value.Month, 2));
                }
                pdf.AggiuntiTesto(61, 29, dett.INAILCodiceComune);
                pdf.AggiuntiTesto(69, 29, formattavalore(dett.INAILPersonaleViaggiante));
                // Each declarant group from here on has up to four amounts at 21, 31, 42 and 53,
                // each passing 8; the spouse groups fill only the first three. Month and region
                // values pass 2. Municipality codes at 67 are written as stored.
                pdf.AggiuntiTesto(16, 33, formattavalore(dett.SaldoIrpefAPDichMese, 2));
                pdf.AggiuntiTesto(21, 33, formattavalore(dett.SaldoIrpefAPDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 33, formattavalore(dett.SaldoIrpefAPDichImpostaTrattenuto, 8));
                pdf.AggiuntiTesto(42, 33, formattavalore(dett.SaldoIrpefAPDichInteressi, 8));
                pdf.AggiuntiTesto(53, 33, formattavalore(dett.SaldoIrpefAPDichImportoEffetTrattenuto, 8));
                pdf.AggiuntiTesto(21, 36, formattavalore(dett.SaldoIrpefAPConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 36, formattavalore(dett.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                pdf.AggiuntiTesto(42, 36, formattavalore(dett.SaldoIrpefAPConiugeInteressi, 8));
                pdf.AggiuntiTesto(21, 40, formattavalore(dett.PrimaRataAccIrpefDichImpostaTrat, 8));
                pdf.AggiuntiTesto(31, 40, formattavalore(dett.PrimaRataAccIrpefDichInteressi, 8));
                pdf.AggiuntiTesto(42, 40, formattavalore(dett.PrimaRataAccIrpefDichImpRimborsato, 8));
                pdf.AggiuntiTesto(53, 40, formattavalore(dett.PrimaRataAccIrpefDichImpEffTrattenuto, 8));
                pdf.AggiuntiTesto(21, 44, formattavalore(dett.PrimaRataAccIrpefConiugeImpostaTrat, 8));
                pdf.AggiuntiTesto(31, 44, formattavalore(dett.PrimaRataAccIrpefConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 44, formattavalore(dett.PrimaRataAccIrpefConiugeImpRimborsato, 8));
                pdf.AggiuntiTesto(21, 47, formattavalore(dett.AddRegionaleAPDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 47, formattavalore(dett.AddRegionaleAPDichImportoTrattenuto, 8));
                pdf.AggiuntiTesto(42, 47, formattavalore(dett.AddRegionaleAPDichInteressi, 8));
                pdf.AggiuntiTesto(53, 47, formattavalore(dett.AddRegionaleAPDichImportoEffTrattenuto, 8));
                pdf.AggiuntiTesto(68, 47, formattavalore(dett.AddRegionaleAPDichCodiceRegione, 2));
                pdf.AggiuntiTesto(21, 50, formattavalore(dett.AddRegionaleAPConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 50, formattavalore(dett.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(42, 50, formattavalore(dett.AddRegionaleAPConiugeInteressi, 8));
                pdf.AggiuntiTesto(68, 50, formattavalore(dett.AddRegionaleAPConiugeCodiceRegione, 2));
                pdf.AggiuntiTesto(21, 53, formattavalore(dett.SaldoAddComunAPDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 53, formattavalore(dett.SaldoAddComunAPDichImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(42, 53, formattavalore(dett.SaldoAddComunAPDichInteressi, 8));
                pdf.AggiuntiTesto(53, 53, formattavalore(dett.SaldoAddComunAPDichImportoEffTratt, 8));
                pdf.AggiuntiTesto(67, 53, dett.SaldoAddComunAPDichCodiceComune);
                pdf.AggiuntiTesto(21, 56, formattavalore(dett.SaldoAddComunAPConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 56, formattavalore(dett.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                pdf.AggiuntiTesto(42, 56, formattavalore(dett.SaldoAddComunAPConiugeInteressi, 8));
                pdf.AggiuntiTesto(67, 56, dett.SaldoAddComunAPConiugeCodiceComune);
                pdf.AggiuntiTesto(21, 59, formattavalore(dett.AccontoAddizComDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 59, formattavalore(dett.AccontoAddizComDichImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(42, 59, formattavalore(dett.AccontoAddizComDichInteressi, 8));
                pdf.AggiuntiTesto(53, 59, formattavalore(dett.AccontoAddizComDichImportoEffTratt, 8));
                pdf.AggiuntiTesto(67, 59, dett.AccontoAddizComDichCodiceComune);
                pdf.AggiuntiTesto(21, 62, formattavalore(dett.AccontoAddizComConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 62, formattavalore(dett.AccontoAddizComConiugeImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(42, 62, formattavalore(dett.AccontoAddizComConiugeInteressi, 8));
                pdf.AggiuntiTesto(67, 62, dett.AccontoAddizComConiugeCodiceComune);
                pdf.AggiuntiTesto(21, 66, formattavalore(dett.AccontoTassSepDichImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(31, 66, formattavalore(dett.AccontoTassSepDichInteressi, 8));
                pdf.AggiuntiTesto(42, 66, formattavalore(dett.AccontoTassSepDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(53, 66, formattavalore(dett.AccontoTassSepDichImportoEffTratt, 8));
                pdf.NuovaPagina();
                // Page five holds the remaining settlement groups, the assistance codes, and the
                // second-instalment groups.
                if (anagraficapercipiente.CodiceFiscale != null)
                    pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                pdf.AggiuntiTesto(21, 8, formattavalore(dett.AccontoTassSepConiugeImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(31, 8, formattavalore(dett.AccontoTassSepConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 8, formattavalore(dett.AccontoTassSepConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(21, 11, formattavalore(dett.ImpSostPremiProdDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 11, formattavalore(dett.ImpSostPremiProdDichImportoTrattenuto, 8));
                pdf.AggiuntiTesto(42, 11, formattavalore(dett.ImpSostPremiProdDichInteressi, 8));
                pdf.AggiuntiTesto(53, 11, formattavalore(dett.ImpSostPremiProdDichImportoEffTrat, 8));
                pdf.AggiuntiTesto(21, 14, formattavalore(dett.ImpSostPremiProdConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 14, formattavalore(dett.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                pdf.AggiuntiTesto(42, 14, formattavalore(dett.ImpSostPremiProdConiugeInteressi, 8));
                pdf.AggiuntiTesto(21, 18, formattavalore(dett.CedolareDichiaranteImportoTrattenuto, 8));
                pdf.AggiuntiTesto(31, 18, formattavalore(dett.CedolareDichiaranteInteressi, 8));
                pdf.AggiuntiTesto(42, 18, formattavalore(dett.CedolareDichiaranteImportoRimborsato, 8));
                pdf.AggiuntiTesto(53, 18, formattavalore(dett.CedolareDichiaranteEffTratt, 8));
                pdf.AggiuntiTesto(21, 22, formattavalore(dett.CedolareSeccaConiugeImpTrattenuto, 8));
                pdf.AggiuntiTesto(31, 22, formattavalore(dett.CedolareSeccaConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 22, formattavalore(dett.CedolareSeccaConiugeImpRimborsato, 8));
                pdf.AggiuntiTesto(21, 26, formattavalore(dett.PrimaRataCedolareDichiaranteImpTratt, 8));
                pdf.AggiuntiTesto(31, 26, formattavalore(dett.PrimaRataCedolareDichiaranteInteressi, 8));
                pdf.AggiuntiTesto(42, 26, formattavalore(dett.PrimaRataCedolareDichiaranteImpRimb, 8));
                pdf.AggiuntiTesto(53, 26, formattavalore(dett.PrimaRataCedolareDichiaranteEffTratt, 8));
                pdf.AggiuntiTesto(21, 30, formattavalore(dett.PrimaRataCedolareConiugeImpTratt, 8));
                pdf.AggiuntiTesto(31, 30, formattavalore(dett.PrimaRataCedolareConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 30, formattavalore(dett.PrimaRataCedolareConiugeeImpRimb, 8));
                pdf.AggiuntiTesto(21, 35, formattavalore(dett.ContribSolidDichiaranteImportoTrattenuto, 8));
                pdf.AggiuntiTesto(31, 35, formattavalore(dett.ContribSolidDichiaranteInteressi, 8));
                pdf.AggiuntiTesto(42, 35, formattavalore(dett.ContribSolidDichiaranteImportoRimborsato, 8));
                pdf.AggiuntiTesto(53, 35, formattavalore(dett.ContribSolidDichiaranteEffTratt, 8));
                pdf.AggiuntiTesto(21, 39, formattavalore(dett.ContribSolidConiugeImpTratt, 8));
                pdf.AggiuntiTesto(31, 39, formattavalore(dett.ContribSolidConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 39, formattavalore(dett.ContribSolidConiugeeImpRimb, 8));
                // The adjustment type and the rectification value are strings written as stored.
                // The integrative and 730 flags use the overload with no second argument.
                pdf.AggiuntiTesto(24, 42, dett.AssistenzaFiscaleTipoConguaglio);
                pdf.AggiuntiTesto(37, 42, dett.AssistenzaFiscaleRettificativo);
                pdf.AggiuntiTesto(48, 42, formattavalore(dett.AssistenzaFiscaleswIntegrativo));
                pdf.AggiuntiTesto(64, 42, formattavalore(dett.AssistenzaFiscaleswMod730));
                // The second-instalment groups use a twelve-step grid (21, 33, 45, 57) and end
                // with a flag at 69 that uses the overload with no second argument. The month at
                // 16 passes 2.
                pdf.AggiuntiTesto(16, 46, formattavalore(dett.SecondaRataAccIrpefDichMese, 2));
                pdf.AggiuntiTesto(21, 46, formattavalore(dett.SecondaRataAccIrpefDichImpostaTrat, 8));
                pdf.AggiuntiTesto(33, 46, formattavalore(dett.SecondaRataAccIrpefDichInteressi, 8));
                pdf.AggiuntiTesto(45, 46, formattavalore(dett.SecondaRataAccIrpefIDichmportoRimborsato, 8));
                pdf.AggiuntiTesto(57, 46, formattavalore(dett.SecondaRataAccIrpefDichImportoEffTrat, 8));
                pdf.AggiuntiTesto(69, 46, formattavalore(dett.SecondaRataAccIrpefDichswMinAcc));
                pdf.AggiuntiTesto(21, 50, formattavalore(dett.SecondaRataAccIrpefConiugeImpostaTrat, 2));
                pdf.AggiuntiTesto(33, 50, formattavalore(dett.SecondaRataAccIrpefConiugeInteressi, 8));
                pdf.AggiuntiTesto(45, 50, formattavalore(dett.SecondaRataAccIrpefIConiugeImportoRimb, 8));
                pdf.AggiuntiTesto(69, 50, formattavalore(dett.SecondaRataAccIrpefConiugeswMinAcc));
                pdf.AggiuntiTesto(21, 54, formattavalore(dett.SecondaRataCedolareDichImpostaTrat, 8));
                pdf.AggiuntiTesto(33, 54, formattavalore(dett.SecondaRataCedolareDichInteressi, 8));
                pdf.AggiuntiTesto(45, 54, formattavalore(dett.SecondaRataCedolareIDichmportoRimborsato, 8));
                pdf.AggiuntiTesto(57, 54, formattavalore(dett.SecondaRataCedolareDichImportoEffTrat, 8));
                pdf.AggiuntiTesto(69, 54, formattavalore(dett.SecondaRataCedolareDichswMinAcc));
                pdf.AggiuntiTesto(21, 58, formattavalore(dett.SecondaRataCedolareConiugeImpostaTrat, 2));
                pdf.AggiuntiTesto(33, 58, formattavalore(dett.SecondaRataCedolareConiugeInteressi, 8));
                pdf.AggiuntiTesto(45, 58, formattavalore(dett.SecondaRataCedolareConiugeImportoRimb, 8));
                pdf.AggiuntiTesto(69, 58, formattavalore(dett.SecondaRataCedolareConiugeswMinAcc));
                pdf.NuovaPagina();
                // Page six is the last page. It holds the rectifications, the not-refunded and
                // not-withheld amounts, and the assistance values.
                if (anagraficapercipiente.CodiceFiscale != null)
                    pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo, 4));
                // The rectification groups pair values at first coordinates 22 and 35, then 48 and
                // 62, each passing 8. The month at 17 passes 2.
                pdf.AggiuntiTesto(17, 7, formattavalore(dett.RettificheMese, 2));
                pdf.AggiuntiTesto(22, 7, formattavalore(dett.RettificheImpTratSaldoIrpefAPDich, 8));
                pdf.AggiuntiTesto(35, 7, formattavalore(dett.RettificheImpTratSaldoIrpefAPConiuge, 8));
                pdf.AggiuntiTesto(48, 7, formattavalore(dett.RettificheImpTratPrimaRataAccIrpefDich, 8));
                pdf.AggiuntiTesto(62, 7, formattavalore(dett.RettificheImpTratPrimaRataAccIrpefCon, 8));
                pdf.AggiuntiTesto(22, 10, formattavalore(dett.RettificheImpTratAddRegionaleAPDich, 8));
                pdf.AggiuntiTesto(35, 10, formattavalore(dett.RettificheImpTratAddRegionaleAPConiuge, 8));
                pdf.AggiuntiTesto(48, 10, formattavalore(dett.RettificheImpTratSaldoAddComunAPDich, 8));
                pdf.AggiuntiTesto(62, 10, formattavalore(dett.RettificheImpTratSaldoAddComunAPConiuge, 8));
                pdf.AggiuntiTesto(22, 13, formattavalore(dett.RettificheImpTratAccontoAddComunDich, 8));
                pdf.AggiuntiTesto(35, 13, formattavalore(dett.RettificheImpTratAccontoAddComunConiuge, 8));
                pdf.AggiuntiTesto(48, 13, formattavalore(dett.RettificheImpTratAccontoTassSeparataDich, 8));
                pdf.AggiuntiTesto(62, 13, formattavalore(dett.RettificheImpTratAccontoTassSeparataCon, 8));
                pdf.AggiuntiTesto(22, 16, formattavalore(dett.RettificheImpTratImpostaSostDich, 8));
                pdf.AggiuntiTesto(35, 16, formattavalore(dett.RettificheImpTratImpostaSostConiuge, 8));
                pdf.AggiuntiTesto(48, 16, formattavalore(dett.RettificheCedolareSeccaDichiarante, 8));
                pdf.AggiuntiTesto(62, 16, formattavalore(dett.RettificheCedolareSeccaConiuge, 8));
                pdf.AggiuntiTesto(22, 19, formattavalore(dett.RettifichePrimaRataCedolareDichiarante, 8));
                pdf.AggiuntiTesto(35, 19, formattavalore(dett.RettifichePrimaRataCedolareConiuge, 8));
                pdf.AggiuntiTesto(48, 19, formattavalore(dett.RettificheContribSolidDichiarante, 8));
                pdf.AggiuntiTesto(62, 19, formattavalore(dett.RettificheContribSolidConiuge, 8));
                pdf.AggiuntiTesto(17, 22, formattavalore(dett.RettificheSecRataAccIrpefMeseDich, 2));
                pdf.AggiuntiTesto(36, 22, formattavalore(dett.RettificheSecRataAccIrpefImpTrattDich, 8));
                pdf.AggiuntiTesto(62, 22, formattavalore(dett.RettificheSecRataAccIrpefImpTrattConiuge, 8));
                pdf.AggiuntiTesto(36, 26, formattavalore(dett.RettificheSecondaRataCedolareDichiarante, 8));
                pdf.AggiuntiTesto(62, 26, formattavalore(dett.RettificheSecondaRataCedolareConiuge, 8));
                // In the groups from second coordinate 29 to 64, each line holds four 8-argument
                // amounts at 23, 34, 50 and 62. The first two are the Dich values and the last two
                // are the Coniuge values.
                pdf.AggiuntiTesto(17, 29, dett.AssistenzaFiscaleEsitoConguagli);
                pdf.AggiuntiTesto(23, 29, formattavalore(dett.SaldoIrpefAPDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 29, formattavalore(dett.SaldoIrpefAPDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 29, formattavalore(dett.SaldoIrpefAPConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 29, formattavalore(dett.SaldoIrpefAPConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 32, formattavalore(dett.PrimaRataAccIrpefDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(34, 32, formattavalore(dett.PrimaRataAccIrpefDichNonRimborsato, 8));
                pdf.AggiuntiTesto(50, 32, formattavalore(dett.PrimaRataAccIrpefConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 32, formattavalore(dett.PrimaRataAccIrpefConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 35, formattavalore(dett.AddRegionaleAPDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 35, formattavalore(dett.AddRegionaleAPDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 35, formattavalore(dett.AddRegionaleAPConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 35, formattavalore(dett.AddRegionaleAPConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 38, formattavalore(dett.AccontoAddComunDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 38, formattavalore(dett.AccontoAddComunDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 38, formattavalore(dett.AccontoAddComunConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 38, formattavalore(dett.AccontoAddComunConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 41, formattavalore(dett.SaldoAddComunAPDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 41, formattavalore(dett.SaldoAddComunAPDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 41, formattavalore(dett.SaldoAddComunAPConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 41, formattavalore(dett.SaldoAddComunAPConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 44, formattavalore(dett.SecondaRataAccIrpefDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 44, formattavalore(dett.SecondaRataAccIrpefDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 44, formattavalore(dett.SecondaRataAccIrpefConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 44, formattavalore(dett.SecondaRataAccIrpefConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 47, formattavalore(dett.AccontoTassSeparataDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 47, formattavalore(dett.AccontoTassSeparataDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 47, formattavalore(dett.AccontoTassSeparataConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 47, formattavalore(dett.AccontoTassSeparataConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 50, formattavalore(dett.ImpostaSostPremiDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 50, formattavalore(dett.ImpostaSostPremiDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 50, formattavalore(dett.ImpostaSostPremiConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 50, formattavalore(dett.ImpostaSostPremiConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 53, formattavalore(dett.CedolareSeccaDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 53, formattavalore(dett.CedolareSeccaDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 53, formattavalore(dett.CedolareSeccaConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 53, formattavalore(dett.CedolareSeccaConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 56, formattavalore(dett.PrimaRataCedolareDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 56, formattavalore(dett.PrimaRataCedolareDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 56, formattavalore(dett.PrimaRataCedolareConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 56, formattavalore(dett.PrimaRataCedolareConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 60, formattavalore(dett.SecondaRataCedolareDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 60, formattavalore(dett.SecondaRataCedolareDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 60, formattavalore(dett.SecondaRataCedolareConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 60, formattavalore(dett.SecondaRataCedolareConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 64, formattavalore(dett.ContribSolidDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 64, formattavalore(dett.ContribSolidDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 64, formattavalore(dett.ContribSolidConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 64, formattavalore(dett.ContribSolidConiugeNonTrattenuto, 8));
                // The assistance values are a flag using the overload with no second argument, a
                // tax code written as stored, and the register number passing 4.
                pdf.AggiuntiTesto(17, 67, formattavalore(dett.AssistenzaPrestataDalSostituto));
                pdf.AggiuntiTesto(21, 67, dett.AssistenzaFiscaleCodiceFiscale);
                pdf.AggiuntiTesto(40, 67, formattavalore(dett.NumeroIscrizioneAlboCAAF, 4));
                // The two receipt dates use their default ToString form, not an explicit format
                // string like the one used for DataIscrizioneFondo. Their printed text therefore
                // depends on that type's default conversion. A null date adds no text.
                if (dett.DataRicezione730 != null)
                    pdf.AggiuntiTesto(50, 67, dett.DataRicezione730.ToString());
                if (dett.DataRicezione730Rettificativo != null)
                    pdf.AggiuntiTesto(64, 67, dett.DataRicezione730Rettificativo.ToString());

                // The finished six-page copy is streamed into Pdf770 once per row, after all its
                // pages are written. Because each AggiungiPdf call comes at the end of its own
                // iteration, blocks already appended stay in Pdf770 even if a later row fails
                // partway.
                Pdf770.AggiungiPdf(pdf.StreamPdf());
            }
        }
    }
}
