/*
 * Fills the LD section of the 770 form into a PDF template, producing one six-page copy for each
 * detail row that belongs to a given header record. stampaLD2013 takes the detail rows linked to
 * the header by IdTestata and writes every value at a fixed column and row through
 * ClonePdf.AggiuntiTesto. Numbers go through formattavalore with a field width, and boxed codes go
 * through scrivalternato. The pages are filled in a fixed order separated by NuovaPagina, and
 * pages two to six repeat the recipient's tax code and the header progressive at the top.
 * Annotation codes are loaded from provider for the first row only, and each finished copy is
 * streamed and appended to the MergePdf passed in by the caller.
 */
using SelnoRen.GestionePersonale.Data;
using GestioneAnagrafica.Model;
using DichiarazioniAnnuali.Finestre;
using DichiarazioniAnnuali.Model;
using Libreria;
using LibreriaMain.Finestre;
using LibreriaPDF;
using MasterDetailsViewModel;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Media.Media3D;
using System.Xml.Serialization;
using LibreriaDifferenzeSomme;
using static Libreria.FuncSupporto;
using static LibreriaPDF.ClonePdf;
using static LibreriaPDF.ClonePdf.Tracciatostampa;
using GestioneVoci=DichiarazioniAnnuali.Model.GestioneVoci;
using System.Windows.Controls;
using DichiarazioniAnnuali.Stampe;
using ControlliTelematici;
using static LibreriaMain.EntityCustom.CustomCoperturaAnniCedolini;
using static DichiarazioniAnnuali.Model.StrutturaFileTelematico;
using static DichiarazioniAnnuali.Model.DatiCud2021;
using System.Windows.Controls.Ribbon;
using LibreriaPDF.Model;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Stampa manuale del quadro LD per ogni rigo della Ldtestata770, riportando su ogni pagina codice fiscale del percipiente e progressivo
        /// </summary>
        private void stampaLD2013(MergePdf Pdf770, Ldtestata770 progressivo, ObservableCollection<Lddettaglio770> dettagli, Aziende aziendadastampare, PercipienteStampa anagraficapercipiente)
        {

            // A null header returns before anything is added to Pdf770, so the caller's combined
            // document is left unchanged. Only the header is checked here. The method dereferences
            // dettagli, aziendadastampare and anagraficapercipiente below without any guard, so
            // callers have to pass non-null values for all three.
            if (progressivo == null) return;

            // Each detail row of this header gets bridator own six-page copy of the template, appended
            // to Pdf770 at the end of the loop, so the combined document holds 6 × (matching rows)
            // pages. Rows are filtered on IdTestata and printed in ascending Rigo order. Rigo 1
            // therefore comes first, and it is the only row that carries the annotation codes. If
            // no row matches, nothing is appended and no error is raised.
            foreach (var rigo in dettagli.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
            {
                // A new template object is built for every row, so each row's six pages are filled
                // on their own copy and streamed out separately at the end of the loop body. The
                // template name is the literal QUADROLD followed by the class member AnnoModello.
                // With AnnoModello at 2013 the name is QUADROLD2013. Any other year loads another
                // template, and that template has to share the column and row grid hard-coded
                // below.
                ClonePdf pdf = new ClonePdf("QUADROLD"+AnnoModello.ToString());

                // In every AggiuntiTesto call the second argument stays the same across the fields
                // of one printed line, so it is the row and the first is the column. The header
                // block on page one fills rows 10 to 23. Here the progressive is turned to text
                // and passed to scrivalternato with 8. The later pages print the same value
                // through formattavalore with width 4, so the top of page one and the tops of the
                // other pages use different formatting.
                pdf.AggiuntiTesto(24, 10, scrivalternato(progressivo.Progressivo.ToString(),8));
                // The withholding company's tax code goes through scrivalternato with 16. That is
                // the same width the recipient's code is padded to at the top of pages two to six.
                pdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // The tax code for IdEstinto is looked up through provider only when the header
                // has a value there. Otherwise position 55, 12 stays blank. The nullable id itself
                // is passed to the lookup, not its Value.
                if (progressivo.IdEstinto.HasValue)
                {
                    pdf.AggiuntiTesto(55, 12, provider.GetCodiceFiscaleEstinto(progressivo.IdEstinto));
                }
                
                // The recipient's tax code, surname and first name are passed as they are, with no
                // null check and no padding. This differs from the padded tax code printed on the
                // later pages, and it leaves any missing value to AggiuntiTesto.
                pdf.AggiuntiTesto(17, 14, anagraficapercipiente.CodiceFiscale);
                pdf.AggiuntiTesto(35, 14, anagraficapercipiente.Cognome);
                pdf.AggiuntiTesto(56, 14, anagraficapercipiente.Nome);

                // Row 16 carries sex, birth data, the supplementary pension flag, the fund
                // enrolment date and the category codes. Each is written at its own column from 16
                // to 70.
                pdf.AggiuntiTesto(16, 16, anagraficapercipiente.Sesso);
                // Spaces in the birth date are replaced with the '\0' character before printing,
                // not removed. The string keeps bridator length and the field keeps bridator width. The null
                // check comes first because Replace on a null string would throw.
                if(anagraficapercipiente.DataNascita!=null) pdf.AggiuntiTesto(20, 16, anagraficapercipiente.DataNascita.Replace(' ', '\0'));
                // Birth municipality and province are printed raw at columns 29 and 47 of row 16,
                // with no formatting or null guard.
                pdf.AggiuntiTesto(29, 16, anagraficapercipiente.ComuneNascita);
                pdf.AggiuntiTesto(47, 16, anagraficapercipiente.ProvinciaNascita);
                // The supplementary pension value is nullable. When it is null, string.Empty is
                // printed. Any other value is printed with its own ToString and no width, unlike
                // the formattavalore fields further down.
                pdf.AggiuntiTesto(51, 16, progressivo.PrevidenzaComplementare==null ? string.Empty : progressivo.PrevidenzaComplementare.Value.ToString());
                
                // The enrolment date is printed with spaces between day, month and year, e.g. 5
                // March 2019 becomes "05 03 2019", so each part falls into bridator own box on the
                // form.
                if (progressivo.DataIscrizioneFondo.HasValue)pdf.AggiuntiTesto(55, 16, ((DateTime)progressivo.DataIscrizioneFondo).ToString("dd MM yyyy"));
                // CategorieParticolari is written without a check. EventiEccezionali is written
                // only when it is not null, because ToString is called on it.
                pdf.AggiuntiTesto(66, 16, progressivo.CategorieParticolari);
                if(progressivo.EventiEccezionali!=null) pdf.AggiuntiTesto(70, 16, progressivo.EventiEccezionali.ToString());
                // The three residence blocks use row 18 for the previous year, row 21 for the
                // income year and row 23 for the following year. Rows 18 and 23 add an ISTAT code
                // at column 56. Row 21 writes only municipality and province.
                pdf.AggiuntiTesto(18, 18, anagraficapercipiente.ComuneAnnoPrecedente);
                pdf.AggiuntiTesto(51, 18, anagraficapercipiente.ProvAnnoPrecedente);
                pdf.AggiuntiTesto(56, 18, anagraficapercipiente.IstatAnnoPrecedente);
                pdf.AggiuntiTesto(18, 21, anagraficapercipiente.ComuneAnnoRedditi);
                pdf.AggiuntiTesto(51, 21, anagraficapercipiente.ProvAnnoRedditi);
                pdf.AggiuntiTesto(18, 23, anagraficapercipiente.ComuneAnnoSuccessivo);
                pdf.AggiuntiTesto(51, 23, anagraficapercipiente.ProvAnnoSuccessivo);
                pdf.AggiuntiTesto(56, 23, anagraficapercipiente.IstatAnnoSuccessivo);
                // formattavalore gets the field width as bridator second argument. Amounts mostly use 8
                // or 10, day counts 3, years 4 and single flags 1. Some calls give no width and
                // rely on the helper's default for that value type.
                pdf.AggiuntiTesto(22, 28, formattavalore(rigo.RedditiDetrazioni, 10));
                // Row 28 holds two 10-wide amounts at columns 22 and 41, then two 3-wide day
                // counts at 56 and 65. The day fields get the smaller width so they fit their
                // narrower boxes.
                pdf.AggiuntiTesto(41, 28, formattavalore(rigo.RedditiNoDetrazioni, 10));
                pdf.AggiuntiTesto(56, 28, formattavalore(rigo.GiorniDetrazioni, 3));
                pdf.AggiuntiTesto(65, 28, formattavalore(rigo.GiorniPensione, 3));
                // Row 30 holds the IRPEF withholdings and the three regional surcharge amounts,
                // each 10 wide, in columns 22, 35, 46 and 59.
                pdf.AggiuntiTesto(22, 30, formattavalore(rigo.RitenuteIrpef, 10));
                pdf.AggiuntiTesto(35, 30, formattavalore(rigo.AddizionaleRegionale, 10));
                pdf.AggiuntiTesto(46, 30, formattavalore(rigo.AddizionaleRegionaleAnnoPrecedente, 10));
                pdf.AggiuntiTesto(59, 30, formattavalore(rigo.AddizionaleRegionaleRapportiCessati, 10));
                // From row 33 the municipal surcharge amounts use width 8 in five columns 11
                // apart: 17, 28, 39, 50 and 61. Rows 40 to 46 reuse the same grid, so a field
                // added to one of these rows has to land on one of these columns.
                pdf.AggiuntiTesto(17, 33, formattavalore(rigo.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                pdf.AggiuntiTesto(28, 33, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                pdf.AggiuntiTesto(39, 33, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                pdf.AggiuntiTesto(50, 33, formattavalore(rigo.AddizionaleComunaleRapportiCessati, 8));
                pdf.AggiuntiTesto(61, 33, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                // Rows 35 and 38 hold the suspended amounts. They use width 10 and wider spacing:
                // 18, 37 and 56 on row 35, then 17, 31, 45 and 59 on row 38.
                pdf.AggiuntiTesto(18, 35, formattavalore(rigo.RitenuteIrpefSospese, 10));
                pdf.AggiuntiTesto(37, 35, formattavalore(rigo.AddizionaleRegionaleSospesa, 10));
                pdf.AggiuntiTesto(56, 35, formattavalore(rigo.AddizionaleRegionaleSospesaPerTrattenute, 10));
                pdf.AggiuntiTesto(17, 38, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 10));
                pdf.AggiuntiTesto(31, 38, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 10));
                pdf.AggiuntiTesto(45, 38, formattavalore(rigo.AddizionaleComunaleSospesaTratSaldo, 10));
                pdf.AggiuntiTesto(59, 38, formattavalore(rigo.AddizionaleComunaleSospesaTratAcconto, 10));
                // Rows 40, 42, 44 and 46 share the 8-wide five-column grid. Row 46 uses only the
                // first four columns.
                pdf.AggiuntiTesto(17, 40, formattavalore(rigo.PrimoAccontoIrpef, 8));
                pdf.AggiuntiTesto(28, 40, formattavalore(rigo.SecondoAccontoIrpef, 8));
                pdf.AggiuntiTesto(39, 40, formattavalore(rigo.AccontiSospesi, 8));
                pdf.AggiuntiTesto(50, 40, formattavalore(rigo.AccontoAddizionaleComunale, 8));
                pdf.AggiuntiTesto(61, 40, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                pdf.AggiuntiTesto(17, 42, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                pdf.AggiuntiTesto(28, 42, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                pdf.AggiuntiTesto(39, 42, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));
                pdf.AggiuntiTesto(50, 42, formattavalore(rigo.AssistenzaFiscaleSospesaSaldo, 8));
                pdf.AggiuntiTesto(61, 42, formattavalore(rigo.AssistenzaFiscaleSospesaRegionale, 8));
                pdf.AggiuntiTesto(17, 44, formattavalore(rigo.AssistenzaFiscaleSospesaComunale, 8));
                pdf.AggiuntiTesto(28, 44, formattavalore(rigo.AssistenzaFiscaleSospesaTassazioneSep, 8));
                pdf.AggiuntiTesto(39, 44, formattavalore(rigo.ImpostaSostitutiva, 8));
                pdf.AggiuntiTesto(50, 44, formattavalore(rigo.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                pdf.AggiuntiTesto(61, 44, formattavalore(rigo.AssistenzaFiscaleSospesaContribSolid, 8));
                pdf.AggiuntiTesto(17, 46, formattavalore(rigo.CreditoIrpefNonRimborsato, 8));
                pdf.AggiuntiTesto(28, 46, formattavalore(rigo.CreditoRegionaleNonRimborsato, 8));
                pdf.AggiuntiTesto(39, 46, formattavalore(rigo.CreditoComunaleNonRimborsato, 8));
                pdf.AggiuntiTesto(50, 46, formattavalore(rigo.CreditoCedolareNonRimborsato, 8));
                // From row 48 to row 63 the amounts are 10 wide in four columns 14 apart: 17, 31,
                // 45 and 59. Where a row ends with a tax code, the code takes column 57 instead of
                // 59.
                pdf.AggiuntiTesto(17, 48, formattavalore(rigo.ImpostaLorda, 10));
                pdf.AggiuntiTesto(31, 48, formattavalore(rigo.DetrazioniFamiliari, 10));
                pdf.AggiuntiTesto(45, 48, formattavalore(rigo.DetrazioniFamiglieNumerose, 10));
                pdf.AggiuntiTesto(59, 48, formattavalore(rigo.CreditoFamiglieNumerose, 10));
                pdf.AggiuntiTesto(17, 50, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 10));
                pdf.AggiuntiTesto(31, 50, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 10));
                pdf.AggiuntiTesto(45, 50, formattavalore(rigo.DetrazioniLavoroDipendente, 10));
                pdf.AggiuntiTesto(59, 50, formattavalore(rigo.DetrazioniOneri, 10));
                pdf.AggiuntiTesto(17, 52, formattavalore(rigo.DetrazioniCanoniLocazione, 10));
                pdf.AggiuntiTesto(31, 52, formattavalore(rigo.CreditoPerCanoni, 10));
                pdf.AggiuntiTesto(45, 52, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 10));
                pdf.AggiuntiTesto(59, 52, formattavalore(rigo.CreditoPerCanoniRecuperato, 10));
                pdf.AggiuntiTesto(17, 54, formattavalore(rigo.TotaleDetrazioni, 10));
                pdf.AggiuntiTesto(31, 54, formattavalore(rigo.CreditoImpostaEstero, 10));
                pdf.AggiuntiTesto(45, 54, formattavalore(rigo.AnnoRedditoEstero, 10));
                pdf.AggiuntiTesto(59, 54, formattavalore(rigo.RedditoEstero, 10));
                pdf.AggiuntiTesto(17, 56, formattavalore(rigo.ImpostaEstero, 10));
                pdf.AggiuntiTesto(31, 56, formattavalore(rigo.DetrazioneCompartoSicurezza, 10));
                pdf.AggiuntiTesto(45, 56, formattavalore(rigo.CompensoCompartoSicurezza, 10));
                pdf.AggiuntiTesto(59, 56, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 10));
                pdf.AggiuntiTesto(17, 59, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 10));
                pdf.AggiuntiTesto(31, 59, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 10));
                pdf.AggiuntiTesto(45, 59, formattavalore(rigo.ContibutiPrevCompEccedenti, 10));
                pdf.AggiuntiTesto(59, 59, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 10));
                pdf.AggiuntiTesto(17, 61, formattavalore(rigo.Differenziale, 10));
                pdf.AggiuntiTesto(31, 61, formattavalore(rigo.AnniResidui, 10));
                pdf.AggiuntiTesto(45, 61, formattavalore(rigo.PrevCompFamiliariACarico, 10));
                // The dependant's tax code is right-aligned to 16 characters with PadLeft, so an
                // 11-character code gets 5 leading spaces. The null check comes first because
                // PadLeft is an instance call and would throw on a null string. A null code leaves
                // position 57, 61 empty.
                if (rigo.CodiceFiscFamiliareACarico != null)pdf.AggiuntiTesto(57, 61, rigo.CodiceFiscFamiliareACarico.PadLeft(16));
                pdf.AggiuntiTesto(17, 63, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 10));
                pdf.AggiuntiTesto(31, 63, formattavalore(rigo.TotaleOneriDetrazione, 10));
                pdf.AggiuntiTesto(45, 63, formattavalore(rigo.ContributiEntiAssistenziali, 10));
                // Same rule as the dependant's code above: the code is padded left to 16
                // characters, and a null value is skipped.
                if (rigo.CodiceFiscaleEnti != null)pdf.AggiuntiTesto(57, 63, rigo.CodiceFiscaleEnti.PadLeft(16));
                // These two flags are passed without a width, so their text comes from
                // formattavalore's default for their type. CasiParticolari next is forced to width
                // 1.
                pdf.AggiuntiTesto(16, 65, formattavalore(rigo.AssicurazioniSanitarie));
                pdf.AggiuntiTesto(21, 65, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                pdf.AggiuntiTesto(26, 65, formattavalore(rigo.CasiParticolari, 1));
                // The rest of row 65 and row 67 go back to 10-wide amounts. GiorniMarittimi is the
                // last field on page one and uses a 3-wide day count.
                pdf.AggiuntiTesto(31, 65, formattavalore(rigo.RedditoNetto, 10));
                pdf.AggiuntiTesto(45, 65, formattavalore(rigo.Riduzione, 10));
                pdf.AggiuntiTesto(57, 65, formattavalore(rigo.ContributoSolidarieta, 10));
                pdf.AggiuntiTesto(17, 67, formattavalore(rigo.ContributoSolidarietaSospeso, 10));
                pdf.AggiuntiTesto(34, 67, formattavalore(rigo.GiorniMarittimi, 3));

                //SECONDA PAGINA

                pdf.NuovaPagina();
                // Each page after the first opens with the same two fields at columns 18 and 51 of
                // row 3. They are the recipient's tax code, right-aligned to 16 characters, and
                // the header progressive at width 4. A null tax code skips only the first field.
                // The progressive is still printed.
                if (anagraficapercipiente.CodiceFiscale != null) pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo,4));

                // The page two body starts at row 6. Row numbers are counted from the top of the
                // new page, so they repeat values already used on page one.
                pdf.AggiuntiTesto(17, 6, formattavalore(rigo.AltriRedditi, 10));
                pdf.AggiuntiTesto(29, 6, formattavalore(rigo.AbitazionePrincipale, 10));
                pdf.AggiuntiTesto(39, 6, formattavalore(rigo.PeriodoPensione, 3));
                // RedditiEsentiCodice is a code string printed as is at column 45. The amount to
                // its right is formatted to width 8.
                pdf.AggiuntiTesto(45, 6, rigo.RedditiEsentiCodice);
                pdf.AggiuntiTesto(48, 6, formattavalore(rigo.RedditiEsenti, 8));
                // The stock option year uses width 4, and the excess amount beside it is also
                // given width 4.
                pdf.AggiuntiTesto(56, 6, formattavalore(rigo.AnnoBonusStockOption, 4));
                pdf.AggiuntiTesto(62, 6, formattavalore(rigo.EccedenzaBonusStockOption, 4));
                // Rows 9 to 15 return to the 8-wide grid at columns 18, 28, 39, 50 and 61. Rows 9,
                // 13 and 15 fill all five columns.
                pdf.AggiuntiTesto(18, 9, formattavalore(rigo.IrpefPost2802AnnoPrec, 8));
                pdf.AggiuntiTesto(28, 9, formattavalore(rigo.IrpefPost2802, 8));
                pdf.AggiuntiTesto(39, 9, formattavalore(rigo.IrpefDaVersare, 8));
                pdf.AggiuntiTesto(50, 9, formattavalore(rigo.RedditoCompresoPunto1, 8));
                pdf.AggiuntiTesto(61, 9, formattavalore(rigo.RedditoCompresoPunto2, 8));
                // Row 11 starts with three raw strings: another withholder's tax code, the
                // transfer type and the income type. They are followed by two 8-wide amounts.
                pdf.AggiuntiTesto(18, 11, rigo.CodiceFiscaleAltro);
                pdf.AggiuntiTesto(44, 11, rigo.TipoPassaggio);
                pdf.AggiuntiTesto(46, 11, rigo.TipoReddito);
                pdf.AggiuntiTesto(50, 11, formattavalore(rigo.RedditoConguagliato, 8));
                pdf.AggiuntiTesto(61, 11, formattavalore(rigo.StraordinarioConguagliato, 8));
                pdf.AggiuntiTesto(18, 13, formattavalore(rigo.RitenuteAltro, 8));
                pdf.AggiuntiTesto(28, 13, formattavalore(rigo.RitenuteSospeseAltro, 8));
                pdf.AggiuntiTesto(39, 13, formattavalore(rigo.ImpostaSostitutivaAltro, 8));
                pdf.AggiuntiTesto(50, 13, formattavalore(rigo.ImpostaSostitutivaSospesaAltro, 8));
                pdf.AggiuntiTesto(61, 13, formattavalore(rigo.AddizionaleRegionaleAltro, 8));
                pdf.AggiuntiTesto(18, 15, formattavalore(rigo.AddizionaleRegionaleSospesaAltro, 8));
                pdf.AggiuntiTesto(28, 15, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 8));
                pdf.AggiuntiTesto(39, 15, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 8));
                pdf.AggiuntiTesto(50, 15, formattavalore(rigo.AddizionaleComunaleSospesaAltro, 8));
                pdf.AggiuntiTesto(61, 15, formattavalore(rigo.AddizionaleComunaleAccontoSospesaAltro, 8));
                // The productivity increment block covers rows 18 to 22. Some of its flags are
                // passed to formattavalore without a width, so they fall back to the default for
                // their type.
                pdf.AggiuntiTesto(18, 18, formattavalore(rigo.IncrementoProdTotaleRedditi, 8));
                pdf.AggiuntiTesto(31, 18, formattavalore(rigo.IncrementoProdTotaleRitenute, 8));
                pdf.AggiuntiTesto(43, 18, formattavalore(rigo.IncrementoProdRitenuteSospese, 8));
                pdf.AggiuntiTesto(54, 18, formattavalore(rigo.IncrementoProdVedereIstruzioni));
                pdf.AggiuntiTesto(61, 18, formattavalore(rigo.IncrementoProdRedditiNonImponibili, 8));
                pdf.AggiuntiTesto(18, 20, rigo.IncrementoProdCodiceFiscaleAltro);
                pdf.AggiuntiTesto(43, 20, formattavalore(rigo.IncrementoProdRedditiAltro, 8));
                pdf.AggiuntiTesto(61, 20, formattavalore(rigo.IncrementoProdRitenuteAltro, 8));
                pdf.AggiuntiTesto(18, 22, formattavalore(rigo.IncrementoProdTotaleRedditi, 8));
                pdf.AggiuntiTesto(32, 22, formattavalore(rigo.IncrementoProdVedereIstruzioniAltro));
                pdf.AggiuntiTesto(43, 22, formattavalore(rigo.IncrementoProdRedditiNonImpAltro, 8));
                // The block of rows 25 to 29 mixes amounts of width 8 with a one-character cause,
                // a raw title code at column 34 and a tax code at column 55.
                pdf.AggiuntiTesto(18, 25, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                pdf.AggiuntiTesto(28, 25, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                pdf.AggiuntiTesto(40, 25, formattavalore(rigo.TitoloImpostaTotaleAddizionaleRegionale, 8));
                pdf.AggiuntiTesto(51, 25, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                pdf.AggiuntiTesto(62, 25, formattavalore(rigo.TitoloImpostaAddRegSospesa, 8));
                pdf.AggiuntiTesto(18, 27, formattavalore(rigo.TitoloImpostaCausale, 1));
                pdf.AggiuntiTesto(23, 27, formattavalore(rigo.TitoloImpostaRedditiAltro, 8));
                pdf.AggiuntiTesto(34, 27, rigo.TitoloImpostaTitolo);
                pdf.AggiuntiTesto(40, 27, formattavalore(rigo.TitoloImpostaRitenuteAltro, 8));
                pdf.AggiuntiTesto(51, 27, formattavalore(rigo.TitoloImpostaAddizRegionaleAltro, 8));
                pdf.AggiuntiTesto(62, 27, formattavalore(rigo.TitoloImpostaRitenuteSospeseAltro, 8));
                pdf.AggiuntiTesto(18, 29, formattavalore(rigo.TitoloImpostaAddizRegSospesaAltro, 8));
                // Years and months of participation go to two 2-wide fields three columns apart,
                // 27 and 30. The rate at column 36 is 8 wide and the reinstated advances at 44 are
                // 6 wide.
                pdf.AggiuntiTesto(27, 29, formattavalore(rigo.TitoloImpostaAnniPartecipazione, 2));
                pdf.AggiuntiTesto(30, 29, formattavalore(rigo.TitoloImpostaMesiPartecipazione, 2));
                pdf.AggiuntiTesto(36, 29, formattavalore(rigo.TitoloImpostaAliquota, 8));
                pdf.AggiuntiTesto(44, 29, formattavalore(rigo.TitoloImpostaAnticReintegrate, 6));
                pdf.AggiuntiTesto(55, 29, rigo.TitoloImpostaCodiceFiscale);
                // Separate taxation covers rows 31 to 35 on the 8-wide grid. The inheritance year
                // at column 29 is the only 4-wide field.
                pdf.AggiuntiTesto(18, 31, formattavalore(rigo.TassSeparataCompensiDetrazioni, 8));
                pdf.AggiuntiTesto(28, 31, formattavalore(rigo.TassSeparataCompartoSicurezza, 8));
                pdf.AggiuntiTesto(39, 31, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 8));
                pdf.AggiuntiTesto(50, 31, formattavalore(rigo.TassSeparataDetrazione, 8));
                pdf.AggiuntiTesto(61, 31, formattavalore(rigo.TassSeparataRitenute, 8));
                pdf.AggiuntiTesto(18, 33, formattavalore(rigo.TassSeparataRitenuteSospese, 8));
                pdf.AggiuntiTesto(29, 33, formattavalore(rigo.TassSeparataAnnoSuccessione, 4));
                pdf.AggiuntiTesto(39, 33, formattavalore(rigo.TassSeparataCompensiAltroDetrazioni, 8));
                pdf.AggiuntiTesto(50, 33, formattavalore(rigo.TassSeparataCompensiAltroNoDetrazioni, 8));
                pdf.AggiuntiTesto(61, 33, formattavalore(rigo.TassSeparataRitentuteAltro, 8));
                pdf.AggiuntiTesto(18, 35, formattavalore(rigo.TassSeparataRitentuteAltroSospese, 8));
                pdf.AggiuntiTesto(28, 35, formattavalore(rigo.TassSeparataDetrazioniAltro, 8));
                pdf.AggiuntiTesto(40, 35, formattavalore(rigo.TassSeparataPeriodoImpostaAltro, 8));
                pdf.AggiuntiTesto(55, 35,rigo.TassSeparataCodiceFiscaleAltro);
                // The severance block starts on row 38 and again uses columns 18, 28, 39, 50 and
                // 61 with width 8. It continues to row 42.
                pdf.AggiuntiTesto(18, 38, formattavalore(rigo.TFRSommeAnno, 8));
                pdf.AggiuntiTesto(28, 38, formattavalore(rigo.TFRAccontiAnno, 8));
                pdf.AggiuntiTesto(39, 38, formattavalore(rigo.TFRDetrazioniAnno, 8));
                pdf.AggiuntiTesto(50, 38, formattavalore(rigo.TFRRitenuteAnno, 8));
                pdf.AggiuntiTesto(61, 38, formattavalore(rigo.TFRRitenuteSospeseAnno, 8));
                pdf.AggiuntiTesto(18, 40, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 8));
                pdf.AggiuntiTesto(28, 40, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 8));
                pdf.AggiuntiTesto(39, 40, formattavalore(rigo.TFRQuoteSpettanti2122, 8));
                pdf.AggiuntiTesto(50, 40, formattavalore(rigo.TFRAccantonamentoAl2000, 8));
                pdf.AggiuntiTesto(61, 40, formattavalore(rigo.TFRAccantonamentoDal2001, 8));
                pdf.AggiuntiTesto(18, 42, formattavalore(rigo.TFRVersatoAlFondoAl2000, 8));
                pdf.AggiuntiTesto(28, 42, formattavalore(rigo.TFRVersatoAlFondoDal2001, 8));
                pdf.AggiuntiTesto(39, 42, formattavalore(rigo.TFRVersatoAlFondoDal2007, 8));
                // The two employment dates go through formattavalore with no width, so their
                // printed form is decided by that helper's overload for the property's type.
                pdf.AggiuntiTesto(17, 46, formattavalore(rigo.TFRDataInizioRapportoLavoro));
                pdf.AggiuntiTesto(28, 46, formattavalore(rigo.TFRDataCessazioneRapportoLavoro));
                pdf.AggiuntiTesto(39, 46, formattavalore(rigo.TFRQuotaEccedente, 8));
                pdf.AggiuntiTesto(50, 46, formattavalore(rigo.TFRGiorniSospensione, 3));
                pdf.AggiuntiTesto(55, 46, formattavalore(rigo.TFRswTempoDeterminato));
                pdf.AggiuntiTesto(58, 46, rigo.TFRCodiceFiscaleOperazioniStraordinarie);
                // Row 50 packs many small fields a few columns apart. Years and months are 2 wide
                // and the part-time percentage is 5 wide. The rate and type codes at 55 and 57 are
                // squeezed next to the raw title at 53.
                pdf.AggiuntiTesto(16, 50, formattavalore(rigo.TFRAnniCommisurazione, 2));
                pdf.AggiuntiTesto(19, 50, formattavalore(rigo.TFRMesiCommisurazione, 2));
                pdf.AggiuntiTesto(23, 50, formattavalore(rigo.TFRAnnoConvenzionale, 2));
                pdf.AggiuntiTesto(26, 50, formattavalore(rigo.TFRMesiConvenzionale, 2));
                pdf.AggiuntiTesto(29, 50, formattavalore(rigo.TFRAnniPartTime, 2));
                pdf.AggiuntiTesto(31, 50, formattavalore(rigo.TFRMesiPartTime, 2));
                pdf.AggiuntiTesto(35, 50, formattavalore(rigo.TFRPercentualePartTime, 5));
                pdf.AggiuntiTesto(43, 50, formattavalore(rigo.TFRIndennitaEquipollenteErogata, 2));
                pdf.AggiuntiTesto(53, 50, rigo.TFRTitoloIndennitaEquipollenteErogata);
                pdf.AggiuntiTesto(55, 50, formattavalore(rigo.TFRIndennitaEquipollenteRata, 8));
                pdf.AggiuntiTesto(57, 50, formattavalore(rigo.TFRIndennitaEquipollenteTipoRata, 2));
                pdf.AggiuntiTesto(62, 50, formattavalore(rigo.TFRIndennitaEquipollenteAnniPrecedenti, 2));
                // Row 54 gives the last payment years width 4 and the two other-indemnity amounts
                // width 10. The raw title at column 34 sits one column before the next amount.
                pdf.AggiuntiTesto(17, 54, formattavalore(rigo.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(21, 54, formattavalore(rigo.TFRAltreIndennitaErogate, 10));
                pdf.AggiuntiTesto(34, 54, rigo.TFRAltreIndennitaErogateTitolo);
                pdf.AggiuntiTesto(35, 54, formattavalore(rigo.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                pdf.AggiuntiTesto(49, 54, formattavalore(rigo.TFRAltreIndennitaAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(55, 54, rigo.TFRAltreIndennitaCodFiscaleSostituto);
                // The severance lines for the period up to 2000 fill rows 59 to 66. They use the
                // same kind of 2-wide year and month fields as row 50, at slightly shifted
                // columns.
                pdf.AggiuntiTesto(16, 59, formattavalore(rigo.TFR2000IndEquipAnniCommisurazione, 2));
                pdf.AggiuntiTesto(19, 59, formattavalore(rigo.TFR2000IndEquipMesiCommisurazione, 2));
                pdf.AggiuntiTesto(24, 59, formattavalore(rigo.TFR2000IndEquipAnniConvenzionali, 2));
                pdf.AggiuntiTesto(27, 59, formattavalore(rigo.TFR2000IndEquipMesiConvenzionali, 2));
                pdf.AggiuntiTesto(30, 59, formattavalore(rigo.TFR2000IndEquipAnniPartTime, 2));
                pdf.AggiuntiTesto(32, 59, formattavalore(rigo.TFR2000IndEquipMesiiPartTime, 2));
                pdf.AggiuntiTesto(36, 59, formattavalore(rigo.TFR2000IndEquipPercentualePartTime, 5));
                pdf.AggiuntiTesto(43, 59, formattavalore(rigo.TFR2000IndEquipAmmontareMaturato, 8));
                pdf.AggiuntiTesto(53, 59, formattavalore(rigo.TFR2000IndEquipAmmontareErogato, 8));
                pdf.AggiuntiTesto(63, 59, rigo.TFR2000IndEquipAmmontareErogatoTitolo);
                pdf.AggiuntiTesto(65, 59, formattavalore(rigo.TFR2000IndEquipRata, 2));
                pdf.AggiuntiTesto(68, 59, formattavalore(rigo.TFR2000IndEquipTipoRata, 2));
                // Row 62 holds the amounts for earlier years and the year of the last payment. It
                // also holds the amount and 5-wide percentage sent to the fund, then the fund
                // reductions.
                pdf.AggiuntiTesto(18, 62, formattavalore(rigo.TFR2000IndEquipAmmontareErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(30, 62, formattavalore(rigo.TFR2000IndEquipAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(37, 62, formattavalore(rigo.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                pdf.AggiuntiTesto(48, 62, formattavalore(rigo.TFR2000IndEquiPercentualeDestinatoAFondo, 5));
                pdf.AggiuntiTesto(57, 62, formattavalore(rigo.TFR2000IndEquipRiduzioniFondo, 8));
                // Row 66 closes page two with the other-indemnity amounts, their raw title, the
                // last payment year and the withholder's tax code.
                pdf.AggiuntiTesto(18, 66, formattavalore(rigo.TFR2000AltreIndenAmmontareErogato, 8));
                pdf.AggiuntiTesto(28, 66, rigo.TFR2000AltreIndenAmmontareErogatoTitolo);
                pdf.AggiuntiTesto(32, 66, formattavalore(rigo.TFR2000AltreIndenAmmontErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(41, 66, formattavalore(rigo.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(50, 66, rigo.TFR2000AltreIndenCodFiscSostituto);

                //TERZA PAGINA

                pdf.NuovaPagina();

                // Page three repeats the same top line as page two: the padded tax code when it is
                // present, and the progressive at width 4.
                if (anagraficapercipiente.CodiceFiscale != null) pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo,4));

                // The severance lines from 2001 on fill rows 9 to 16. Row 9 uses the same year,
                // month and percentage widths as the 2000 block on page two, but the rate fields
                // at 66 and 68 are 1 wide here.
                pdf.AggiuntiTesto(17, 9, formattavalore(rigo.TFR2001IndEquipAnniCommisurazione, 2));
                pdf.AggiuntiTesto(20, 9, formattavalore(rigo.TFR2001IndEquipMesiCommisurazione, 2));
                pdf.AggiuntiTesto(24, 9, formattavalore(rigo.TFR2001IndEquipAnniConvenzionali, 2));
                pdf.AggiuntiTesto(27, 9, formattavalore(rigo.TFR2001IndEquipMesiiConvenzionali, 2));
                pdf.AggiuntiTesto(30, 9, formattavalore(rigo.TFR2001IndEquipAnniPartTime, 2));
                pdf.AggiuntiTesto(33, 9, formattavalore(rigo.TFR2001IndEquipMesiPartTime, 2));
                pdf.AggiuntiTesto(36, 9, formattavalore(rigo.TFR2001IndEquipPercentualePartTime, 5));
                pdf.AggiuntiTesto(43, 9, formattavalore(rigo.TFR2001IndEquipImportoMaturato, 8));
                pdf.AggiuntiTesto(54, 9, formattavalore(rigo.TFR2001IndEquipAmmontareErogato, 8));
                pdf.AggiuntiTesto(64, 9, rigo.TFR2001IndEquipAmmontareErogatoTitolo);
                pdf.AggiuntiTesto(66, 9, formattavalore(rigo.TFR2001IndEquipAmmontareErogRata, 1));
                pdf.AggiuntiTesto(68, 9, formattavalore(rigo.TFR2001IndEquipAmmontareErogTipoRata, 1));
                pdf.AggiuntiTesto(20, 12, formattavalore(rigo.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(30, 12, formattavalore(rigo.TFR2001IndEquipAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(39, 12, formattavalore(rigo.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                // Row 16 holds the other-indemnity data from 2001 on. It ends with the incentive
                // withholder's tax code at column 54.
                pdf.AggiuntiTesto(18, 16, formattavalore(rigo.TFR2001AltreIndenAmmontareErogato, 8));
                pdf.AggiuntiTesto(28, 16, rigo.TFR2001AltreIndenAmmontareErogatoTitoli);
                pdf.AggiuntiTesto(32, 16, formattavalore(rigo.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(41, 16, formattavalore(rigo.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(54, 16, rigo.TFR2001IncentivoEsodoCodFiscSostituto);
                // The lump-sum block covers rows 21 to 33. Several year and month fields on row 21
                // are forced to width 1, while the amounts keep width 8.
                pdf.AggiuntiTesto(17, 21, formattavalore(rigo.FormaCapitaleNaturaIscritto, 1));
                pdf.AggiuntiTesto(26, 21, formattavalore(rigo.FormaCapitaleAnniContribuzione, 1));
                pdf.AggiuntiTesto(29, 21, formattavalore(rigo.FormaCapitaleMesiContribuzione, 1));
                pdf.AggiuntiTesto(39, 21, formattavalore(rigo.FormaCapitaleAmmontareErogato, 8));
                pdf.AggiuntiTesto(54, 21, rigo.FormaCapitaleAmmontareErogatoTitolo);
                pdf.AggiuntiTesto(62, 21, formattavalore(rigo.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(16, 24, formattavalore(rigo.FormaCapitaleAnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(29, 24, rigo.FormaCapitaleCodiceFiscaleSostituto);
                pdf.AggiuntiTesto(54, 24, formattavalore(rigo.FormaCapitaleCasella478, 1));
                pdf.AggiuntiTesto(62, 24, formattavalore(rigo.FormaCapitaleTFRDestinatoFondo, 8));
                // Row 28 gives the 2001 lump-sum contribution years and months width 2 in adjacent
                // columns 17 and 19. The flag at column 69 has no width.
                pdf.AggiuntiTesto(17, 28, formattavalore(rigo.FormaCapitale2001AnniContribuzione, 2));
                pdf.AggiuntiTesto(19, 28, formattavalore(rigo.FormaCapitale2001MesiContribuzione, 2));
                pdf.AggiuntiTesto(26, 28, formattavalore(rigo.FormaCapitale2001AmmontareErogato, 8));
                pdf.AggiuntiTesto(36, 28, rigo.FormaCapitale2001AmmontareErogatoTitolo);
                pdf.AggiuntiTesto(41, 28, formattavalore(rigo.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                pdf.AggiuntiTesto(51, 28, formattavalore(rigo.FormaCapitale2001AnnoUltimaErogazione, 4));
                pdf.AggiuntiTesto(59, 28, formattavalore(rigo.FormaCapitale2001RedditiGiaAssoggettati, 8));
                pdf.AggiuntiTesto(69, 28, formattavalore(rigo.FormaCapitale2001VecchiIscritti));
                // Row 33 pairs the two-year pay amount with a 5-wide rate on the left, and the
                // severance amounts for ended employment on the right at 50 and 61.
                pdf.AggiuntiTesto(18, 33, formattavalore(rigo.FormaCapitaleRetribuzioneBiennio, 8));
                pdf.AggiuntiTesto(28, 33, formattavalore(rigo.FormaCapitaleAliquota, 5));
                pdf.AggiuntiTesto(50, 33, formattavalore(rigo.TFRRapportiCessatiErogazione, 8));
                pdf.AggiuntiTesto(61, 33, formattavalore(rigo.TFRRapportiCessatiTotaleImponibile, 8));
                // The summary severance lines fill rows 37 to 47. On row 37 two 5-wide rates are
                // each followed by a raw clause string, at columns 43 and 51.
                pdf.AggiuntiTesto(18, 37, formattavalore(rigo.TFRDatiRiepilogativiRedditoRiferimento, 8));
                pdf.AggiuntiTesto(35, 37, formattavalore(rigo.TFRDatiRiepilogativiVedereIstruzioni));
                pdf.AggiuntiTesto(37, 37, formattavalore(rigo.TFRDatiRiepilogativiAliquota1, 5));
                pdf.AggiuntiTesto(43, 37, rigo.TFRDatiRiepilogativiClausola1);
                pdf.AggiuntiTesto(45, 37, formattavalore(rigo.TFRDatiRiepilogativiAliquota2, 5));
                pdf.AggiuntiTesto(51, 37, rigo.TFRDatiRiepilogativiClausola2);
                pdf.AggiuntiTesto(60, 37, formattavalore(rigo.TFRDatiRiepilogativiRiduzioni, 8));
                // Rows 40 and 43 use the 8-wide five-column grid. Row 43 leaves column 50 empty,
                // and row 47 uses only 18, 39 and 61.
                pdf.AggiuntiTesto(18, 40, formattavalore(rigo.TFRDatiRiepilogativiTotaleImponibile, 8));
                pdf.AggiuntiTesto(28, 40, formattavalore(rigo.TFRDatiRiepilogativiImpostaComplessiva, 8));
                pdf.AggiuntiTesto(39, 40, formattavalore(rigo.TFRDatiRiepilogativiDetrazioniImposta, 8));
                pdf.AggiuntiTesto(50, 40, formattavalore(rigo.TFRDatiRiepilogativiDetrazioni200308, 8));
                pdf.AggiuntiTesto(61, 40, formattavalore(rigo.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                pdf.AggiuntiTesto(18, 43, formattavalore(rigo.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                pdf.AggiuntiTesto(28, 43, formattavalore(rigo.TFRDatiRiepilogativiRitenute, 8));
                pdf.AggiuntiTesto(39, 43, formattavalore(rigo.TFRDatiRiepilogativiRitenuteSospese, 8));
                pdf.AggiuntiTesto(61, 43, formattavalore(rigo.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                pdf.AggiuntiTesto(18, 47, formattavalore(rigo.TFRDatiRiepilogativiCompensaz332003, 8));
                pdf.AggiuntiTesto(39, 47, formattavalore(rigo.TFRDatiRiepilogativiCompensazPost2007, 8));
                pdf.AggiuntiTesto(61, 47, formattavalore(rigo.TFRDatiRiepilogativiRivalAssoggettate, 8));
                // Row 51 carries the deceased employee's tax code, the heir's tax code and the
                // heir's share. It sits just above the annotation strip on rows 53 to 57.
                pdf.AggiuntiTesto(18, 51, rigo.CodiceFiscaleDipendenteDeceduto);
                pdf.AggiuntiTesto(39, 51, rigo.CodiceFiscaleAventeDiritto);
                pdf.AggiuntiTesto(61, 51, formattavalore(rigo.QuotaSpettanteIndennitaErogate, 8));
                // For every other row the third page leaves rows 53 to 57 empty. The lookup runs
                // inside the loop, once for each row whose Rigo is 1.
                if (rigo.Rigo == 1)
                {
                    // The annotations are fetched by the header id, not by the detail row, so the
                    // list depends only on the header.
                    ObservableCollection<Annotazioni770> annotazioni = provider.GetAnnotazioni(progressivo.Id);
                    // contatore numbers the annotations from 1 in list order and decides both the
                    // column and the row. colonna is reassigned on every pass by the switch below.
                    int contatore = 1;
                    int colonna = 0;
                    foreach (Annotazioni770 annotazione in annotazioni)
                    {
                        // The remainder picks one of 20 column positions. The first annotation,
                        // with contatore 1, lands at column 19. The 19th lands at column 68. The
                        // 20th has remainder 0, so it lands at column 17, the leftmost slot, and
                        // starts the next printed line.
                        switch (contatore % 20)
                        {
                            case 0: colonna = 17; break;
                            case 1: colonna = 19; break;
                            case 2: colonna = 22; break;
                            case 3: colonna = 25; break;
                            case 4: colonna = 27; break;
                            case 5: colonna = 30; break;
                            case 6: colonna = 33; break;
                            case 7: colonna = 36; break;
                            case 8: colonna = 38; break;
                            case 9: colonna = 41; break;
                            case 10: colonna = 43; break;
                            case 11: colonna = 46; break;
                            case 12: colonna = 49; break;
                            case 13: colonna = 52; break;
                            case 14: colonna = 55; break;
                            case 15: colonna = 57; break;
                            case 16: colonna = 60; break;
                            case 17: colonna = 63; break;
                            case 18: colonna = 65; break;
                            case 19: colonna = 68; break;
                        }
                        // The row follows from contatore alone. Values 1 to 19 go to row 53, 20 to
                        // 39 go to row 55, and 40 and above go to row 57. So annotation 20 is
                        // printed at column 17 of row 55, and annotation 45 has remainder 5 and
                        // goes to column 30 of row 57.
                        int riga = 0;
                        if (contatore < 20) riga = 53;
                        if (contatore > 19 && contatore < 40) riga = 55;
                        if (contatore > 39) riga = 57;
                        // The annotation code is printed raw. contatore is increased only after
                        // printing, so the next code gets the next slot.
                        pdf.AggiuntiTesto(colonna, riga, annotazione.Codice);
                        contatore++;
                    }
                }

                // The dependant lines follow on rows 60 to 62: the spouse, the first child and
                // another family member. Each has its own tax code at column 32 and months of
                // dependency at column 54 with width 2. The child lines add the under-three flag
                // and a 5-wide deduction percentage.
                pdf.AggiuntiTesto(18, 60, formattavalore(rigo.FamiliariswConiuge));
                pdf.AggiuntiTesto(32, 60, rigo.FamiliariConiugeCodiceFiscale);
                pdf.AggiuntiTesto(54, 60, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                pdf.AggiuntiTesto(18, 61, formattavalore(rigo.FamiliariswPrimoFiglio));
                pdf.AggiuntiTesto(27, 61, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                pdf.AggiuntiTesto(32, 61, rigo.FamiliariPrimoFiglioCodiceFiscale);
                pdf.AggiuntiTesto(54, 61, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                pdf.AggiuntiTesto(58, 61, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));
                pdf.AggiuntiTesto(62, 61, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 5));
                pdf.AggiuntiTesto(67, 61, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));
                pdf.AggiuntiTesto(18, 62, formattavalore(rigo.FamiliariAltroswFiglio));
                pdf.AggiuntiTesto(23, 62, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                pdf.AggiuntiTesto(27, 62, formattavalore(rigo.FamiliariAltroswDisabile));
                pdf.AggiuntiTesto(32, 62, rigo.FamiliariAltroCodiceFiscale);
                pdf.AggiuntiTesto(54, 62, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                pdf.AggiuntiTesto(58, 62, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));
                pdf.AggiuntiTesto(62, 62, formattavalore(rigo.FamiliariAltroPercDetrazione, 5));
                pdf.AggiuntiTesto(67, 62, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                // The large-family percentage is a single 5-wide field at column 56 of row 63,
                // outside the three dependant lines.
                pdf.AggiuntiTesto(56, 63, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 5));

                //QUARTA PAGINA

                pdf.NuovaPagina();

                // Page four repeats the page header: the padded tax code when it is present, and
                // the progressive at width 4.
                if (anagraficapercipiente.CodiceFiscale != null) pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo,4));

                // Row 7 holds the social security data. The company registration number is printed
                // raw, and the two fund flags are printed without width before three 8-wide
                // amounts.
                pdf.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                pdf.AggiuntiTesto(30, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                pdf.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                pdf.AggiuntiTesto(41, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 8));
                pdf.AggiuntiTesto(52, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 8));
                pdf.AggiuntiTesto(63, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 8));
                // The monthly flags on row 10 are one per month in columns 47 to 70. Some calls
                // pass three more arguments: a float of 2, 1, -1 or -2, then 0 and false. Months
                // 2, 6, 7, 8, 11 and 12 use the shorter call.
                pdf.AggiuntiTesto(47, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2f, 0f, false);
                pdf.AggiuntiTesto(50, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1f, 0f, false);
                pdf.AggiuntiTesto(52, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                pdf.AggiuntiTesto(54, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1f, 0f, false);
                pdf.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2f, 0f, false);
                pdf.AggiuntiTesto(57, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2f, 0f, false);
                pdf.AggiuntiTesto(59, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                pdf.AggiuntiTesto(61, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                pdf.AggiuntiTesto(63, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                pdf.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2f, 0f, false);
                pdf.AggiuntiTesto(66, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2f, 0f, false);
                pdf.AggiuntiTesto(68, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                pdf.AggiuntiTesto(70, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                // Row 13 holds the four collaborator amounts, each 8 wide, at columns 18, 32, 46
                // and 59.
                pdf.AggiuntiTesto(18, 13, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 8));
                pdf.AggiuntiTesto(32, 13, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 8));
                pdf.AggiuntiTesto(46, 13, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 8));
                pdf.AggiuntiTesto(59, 13, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 8));
                // The collaborator month strip on row 16 uses exactly the same columns and extra
                // arguments as row 10. A change to one strip's positions has to be made to the
                // other to keep them aligned.
                pdf.AggiuntiTesto(47, 16, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2f, 0f, false);
                pdf.AggiuntiTesto(50, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), 1f, 0f, false);
                pdf.AggiuntiTesto(52, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02));
                pdf.AggiuntiTesto(54, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -1f, 0f, false);
                pdf.AggiuntiTesto(56, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2f, 0f, false);
                pdf.AggiuntiTesto(57, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2f, 0f, false);
                pdf.AggiuntiTesto(59, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                pdf.AggiuntiTesto(61, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                pdf.AggiuntiTesto(63, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                pdf.AggiuntiTesto(65, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2f, 0f, false);
                pdf.AggiuntiTesto(66, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2f, 0f, false);
                pdf.AggiuntiTesto(68, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                pdf.AggiuntiTesto(70, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                // The public-sector pension block fills rows 20 to 26. The identifying codes on
                // row 20 are raw strings. The fund flags are 1 wide, except the pension fund at
                // column 55, which is 4 wide.
                pdf.AggiuntiTesto(16, 20, rigo.INPDAPCodiceFiscaleAmministrazione);
                pdf.AggiuntiTesto(34, 20, rigo.INPDAPCodiceIdentificativo);
                pdf.AggiuntiTesto(45, 20, rigo.INPDAPCodiceIdentificativoMEF);
                pdf.AggiuntiTesto(52, 20, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                pdf.AggiuntiTesto(55, 20, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                pdf.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPCassaCredito, 1));
                pdf.AggiuntiTesto(62, 20, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                pdf.AggiuntiTesto(66, 20, formattavalore(rigo.INPDAPAnnoRiferimento, 1));
                // Rows 23 and 26 hold pairs of taxable base and contributions for each fund, on
                // the 8-wide grid at columns 17, 28, 39, 50 and 61.
                pdf.AggiuntiTesto(17, 23, formattavalore(rigo.INPDAPImponibilePensionistico, 8));
                pdf.AggiuntiTesto(28, 23, formattavalore(rigo.INPDAPContributiPensionistici, 8));
                pdf.AggiuntiTesto(39, 23, formattavalore(rigo.INPDAPImponibiliiTFS, 8));
                pdf.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPContributiTFS, 8));
                pdf.AggiuntiTesto(61, 23, formattavalore(rigo.INPDAPImponibileTFR, 8));
                pdf.AggiuntiTesto(17, 26, formattavalore(rigo.INPDAPContributiTFR, 8));
                pdf.AggiuntiTesto(28, 26, formattavalore(rigo.INPDAPImponibileCassaCredito, 8));
                pdf.AggiuntiTesto(39, 26, formattavalore(rigo.INPDAPContributiCassaCredito, 8));
                pdf.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPImponibileENPDEP, 8));
                pdf.AggiuntiTesto(61, 26, formattavalore(rigo.INPDAPContributiENPDEP, 8));
                // The insurance block on row 29 starts with the raw qualification code at column
                // 17, followed by the insurance position number.
                pdf.AggiuntiTesto(17, 29, rigo.INAILQualifica);
                // The position number is boxed through scrivalternato with 11. IsNullOrEmpty skips
                // both null and empty values, so an empty string prints nothing instead of being
                // boxed.
                if (!string.IsNullOrEmpty(rigo.INAILPAT)) pdf.AggiuntiTesto(20, 29, scrivalternato(rigo.INAILPAT, 11));
                // Only the day and month of the start date are printed, each 2 wide. The year is
                // not written. For 5 March the values passed are 5 and 3. The cast to DateTime is
                // safe only because of the null check around it.
                if (rigo.INAILDataInizio!=null)
                {
                    pdf.AggiuntiTesto(43, 29, formattavalore(((DateTime)rigo.INAILDataInizio).Day, 2));
                    pdf.AggiuntiTesto(46, 29, formattavalore(((DateTime)rigo.INAILDataInizio).Month, 2));
                }
                // The end date follows the same rule as the start date, with day and month at
                // columns 51 and 54.
                if (rigo.INAILDataIFine != null)
                {
                    pdf.AggiuntiTesto(51, 29, formattavalore(((DateTime)rigo.INAILDataIFine).Day, 2));
                    pdf.AggiuntiTesto(54, 29, formattavalore(((DateTime)rigo.INAILDataIFine).Month, 2));
                }
                // The municipality code is raw, and the travelling-staff flag at column 69 has no
                // width.
                pdf.AggiuntiTesto(61, 29, rigo.INAILCodiceComune);
                pdf.AggiuntiTesto(69, 29, formattavalore(rigo.INAILPersonaleViaggiante));
                // Tax-assistance settlement data begin on row 33. The declarant line carries the
                // month in 2 wide, then amounts at 21, 31, 42 and 53. The spouse line on row 36
                // fills only the first three amount columns.
                pdf.AggiuntiTesto(16, 33, formattavalore(rigo.SaldoIrpefAPDichMese, 2));
                pdf.AggiuntiTesto(21, 33, formattavalore(rigo.SaldoIrpefAPDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 33, formattavalore(rigo.SaldoIrpefAPDichImpostaTrattenuto, 8));
                pdf.AggiuntiTesto(42, 33, formattavalore(rigo.SaldoIrpefAPDichInteressi, 8));
                pdf.AggiuntiTesto(53, 33, formattavalore(rigo.SaldoIrpefAPDichImportoEffetTrattenuto, 8));
                pdf.AggiuntiTesto(21, 36, formattavalore(rigo.SaldoIrpefAPConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 36, formattavalore(rigo.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                pdf.AggiuntiTesto(42, 36, formattavalore(rigo.SaldoIrpefAPConiugeInteressi, 8));
                // The first IRPEF instalment repeats the same pattern on rows 40 and 44. The
                // declarant line has four amounts and the spouse line has three.
                pdf.AggiuntiTesto(21, 40, formattavalore(rigo.PrimaRataAccIrpefDichImpostaTrat, 8));
                pdf.AggiuntiTesto(31, 40, formattavalore(rigo.PrimaRataAccIrpefDichInteressi, 8));
                pdf.AggiuntiTesto(42, 40, formattavalore(rigo.PrimaRataAccIrpefDichImpRimborsato, 8));
                pdf.AggiuntiTesto(53, 40, formattavalore(rigo.PrimaRataAccIrpefDichImpEffTrattenuto, 8));
                pdf.AggiuntiTesto(21, 44, formattavalore(rigo.PrimaRataAccIrpefConiugeImpostaTrat, 8));
                pdf.AggiuntiTesto(31, 44, formattavalore(rigo.PrimaRataAccIrpefConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 44, formattavalore(rigo.PrimaRataAccIrpefConiugeImpRimborsato, 8));
                // The regional surcharge lines on rows 47 and 50 add a 2-wide region code at
                // column 68 after the amounts.
                pdf.AggiuntiTesto(21, 47, formattavalore(rigo.AddRegionaleAPDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 47, formattavalore(rigo.AddRegionaleAPDichImportoTrattenuto, 8));
                pdf.AggiuntiTesto(42, 47, formattavalore(rigo.AddRegionaleAPDichInteressi, 8));
                pdf.AggiuntiTesto(53, 47, formattavalore(rigo.AddRegionaleAPDichImportoEffTrattenuto, 8));
                pdf.AggiuntiTesto(68, 47, formattavalore(rigo.AddRegionaleAPDichCodiceRegione, 2));
                pdf.AggiuntiTesto(21, 50, formattavalore(rigo.AddRegionaleAPConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 50, formattavalore(rigo.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(42, 50, formattavalore(rigo.AddRegionaleAPConiugeInteressi, 8));
                pdf.AggiuntiTesto(68, 50, formattavalore(rigo.AddRegionaleAPConiugeCodiceRegione, 2));
                // The municipal surcharge balance and advance lines fill rows 53 to 62. Each ends
                // with a raw municipality code at column 67. Declarant lines have four amounts and
                // spouse lines have three.
                pdf.AggiuntiTesto(21, 53, formattavalore(rigo.SaldoAddComunAPDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 53, formattavalore(rigo.SaldoAddComunAPDichImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(42, 53, formattavalore(rigo.SaldoAddComunAPDichInteressi, 8));
                pdf.AggiuntiTesto(53, 53, formattavalore(rigo.SaldoAddComunAPDichImportoEffTratt, 8));
                pdf.AggiuntiTesto(67, 53, rigo.SaldoAddComunAPDichCodiceComune);
                pdf.AggiuntiTesto(21, 56, formattavalore(rigo.SaldoAddComunAPConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 56, formattavalore(rigo.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                pdf.AggiuntiTesto(42, 56, formattavalore(rigo.SaldoAddComunAPConiugeInteressi, 8));
                pdf.AggiuntiTesto(67, 56, rigo.SaldoAddComunAPConiugeCodiceComune);
                pdf.AggiuntiTesto(21, 59, formattavalore(rigo.AccontoAddizComDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 59, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(42, 59, formattavalore(rigo.AccontoAddizComDichInteressi, 8));
                pdf.AggiuntiTesto(53, 59, formattavalore(rigo.AccontoAddizComDichImportoEffTratt, 8));
                pdf.AggiuntiTesto(67, 59, rigo.AccontoAddizComDichCodiceComune);
                pdf.AggiuntiTesto(21, 62, formattavalore(rigo.AccontoAddizComConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 62, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(42, 62, formattavalore(rigo.AccontoAddizComConiugeInteressi, 8));
                pdf.AggiuntiTesto(67, 62, rigo.AccontoAddizComConiugeCodiceComune);
                // Row 66 ends page four with the declarant's separate-taxation advance. The
                // matching spouse line opens page five on row 8.
                pdf.AggiuntiTesto(21, 66, formattavalore(rigo.AccontoTassSepDichImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(31, 66, formattavalore(rigo.AccontoTassSepDichInteressi, 8));
                pdf.AggiuntiTesto(42, 66, formattavalore(rigo.AccontoTassSepDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(53, 66, formattavalore(rigo.AccontoTassSepDichImportoEffTratt, 8));

                //QUINTA PAGINA
                pdf.NuovaPagina();

                // Page five repeats the page header: the padded tax code when it is present, and
                // the progressive at width 4.
                if (anagraficapercipiente.CodiceFiscale != null) pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo,4));

                // The spouse's separate-taxation advance continues the last declarant line of page
                // four, with three amounts at 21, 31 and 42.
                pdf.AggiuntiTesto(21, 8, formattavalore(rigo.AccontoTassSepConiugeImpostaTrattenuta, 8));
                pdf.AggiuntiTesto(31, 8, formattavalore(rigo.AccontoTassSepConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 8, formattavalore(rigo.AccontoTassSepConiugeImportoRimborsato, 8));
                // The substitute tax on productivity bonuses covers rows 11 and 14. As before, the
                // declarant has four amounts and the spouse three.
                pdf.AggiuntiTesto(21, 11, formattavalore(rigo.ImpSostPremiProdDichImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 11, formattavalore(rigo.ImpSostPremiProdDichImportoTrattenuto, 8));
                pdf.AggiuntiTesto(42, 11, formattavalore(rigo.ImpSostPremiProdDichInteressi, 8));
                pdf.AggiuntiTesto(53, 11, formattavalore(rigo.ImpSostPremiProdDichImportoEffTrat, 8));
                pdf.AggiuntiTesto(21, 14, formattavalore(rigo.ImpSostPremiProdConiugeImportoRimborsato, 8));
                pdf.AggiuntiTesto(31, 14, formattavalore(rigo.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                pdf.AggiuntiTesto(42, 14, formattavalore(rigo.ImpSostPremiProdConiugeInteressi, 8));
                // The flat-rate rental tax lines and their first instalment fill rows 18 to 30.
                // They use the same declarant and spouse pattern on columns 21, 31, 42 and 53.
                pdf.AggiuntiTesto(21, 18, formattavalore(rigo.CedolareDichiaranteImportoTrattenuto, 8));
                pdf.AggiuntiTesto(31, 18, formattavalore(rigo.CedolareDichiaranteInteressi, 8));
                pdf.AggiuntiTesto(42, 18, formattavalore(rigo.CedolareDichiaranteImportoRimborsato, 8));
                pdf.AggiuntiTesto(53, 18, formattavalore(rigo.CedolareDichiaranteEffTratt, 8));
                pdf.AggiuntiTesto(21, 22, formattavalore(rigo.CedolareSeccaConiugeImpTrattenuto, 8));
                pdf.AggiuntiTesto(31, 22, formattavalore(rigo.CedolareSeccaConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 22, formattavalore(rigo.CedolareSeccaConiugeImpRimborsato, 8));
                pdf.AggiuntiTesto(21, 26, formattavalore(rigo.PrimaRataCedolareDichiaranteImpTratt, 8));
                pdf.AggiuntiTesto(31, 26, formattavalore(rigo.PrimaRataCedolareDichiaranteInteressi, 8));
                pdf.AggiuntiTesto(42, 26, formattavalore(rigo.PrimaRataCedolareDichiaranteImpRimb, 8));
                pdf.AggiuntiTesto(53, 26, formattavalore(rigo.PrimaRataCedolareDichiaranteEffTratt, 8));
                pdf.AggiuntiTesto(21, 30, formattavalore(rigo.PrimaRataCedolareConiugeImpTratt, 8));
                pdf.AggiuntiTesto(31, 30, formattavalore(rigo.PrimaRataCedolareConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 30, formattavalore(rigo.PrimaRataCedolareConiugeeImpRimb, 8));
                // The solidarity contribution lines on rows 35 and 39 follow the same four-column
                // and three-column pattern.
                pdf.AggiuntiTesto(21, 35, formattavalore(rigo.ContribSolidDichiaranteImportoTrattenuto, 8));
                pdf.AggiuntiTesto(31, 35, formattavalore(rigo.ContribSolidDichiaranteInteressi, 8));
                pdf.AggiuntiTesto(42, 35, formattavalore(rigo.ContribSolidDichiaranteImportoRimborsato, 8));
                pdf.AggiuntiTesto(53, 35, formattavalore(rigo.ContribSolidDichiaranteEffTratt, 8));
                pdf.AggiuntiTesto(21, 39, formattavalore(rigo.ContribSolidConiugeImpTratt, 8));
                pdf.AggiuntiTesto(31, 39, formattavalore(rigo.ContribSolidConiugeInteressi, 8));
                pdf.AggiuntiTesto(42, 39, formattavalore(rigo.ContribSolidConiugeeImpRimb, 8));
                // Row 42 holds the settlement type and rectification codes as raw strings. It also
                // holds two flags printed without width.
                pdf.AggiuntiTesto(24, 42, rigo.AssistenzaFiscaleTipoConguaglio);
                pdf.AggiuntiTesto(37, 42, rigo.AssistenzaFiscaleRettificativo);
                pdf.AggiuntiTesto(48, 42, formattavalore(rigo.AssistenzaFiscaleswIntegrativo));
                pdf.AggiuntiTesto(64, 42, formattavalore(rigo.AssistenzaFiscaleswMod730));
                
                // The second-instalment lines from row 46 use a wider spacing: columns 21, 33, 45,
                // 57 and 69. The month at 16 is 2 wide, and the outcome at 69 is a raw string.
                pdf.AggiuntiTesto(16, 46, formattavalore(rigo.SecondaRataAccIrpefDichMese, 2));
                pdf.AggiuntiTesto(21, 46, formattavalore(rigo.SecondaRataAccIrpefDichImpostaTrat, 8));
                pdf.AggiuntiTesto(33, 46, formattavalore(rigo.SecondaRataAccIrpefDichInteressi, 8));
                pdf.AggiuntiTesto(45, 46, formattavalore(rigo.SecondaRataAccIrpefIDichmportoRimborsato, 8));
                pdf.AggiuntiTesto(57, 46, formattavalore(rigo.SecondaRataAccIrpefDichImportoEffTrat, 8));
                pdf.AggiuntiTesto(69, 46, rigo.SecondaRataAccIrpefDichEsito);
                // The spouse lines on rows 50 and 58 skip column 57 and end with a raw outcome at
                // column 69.
                pdf.AggiuntiTesto(21, 50, formattavalore(rigo.SecondaRataAccIrpefConiugeImpostaTrat, 2));
                pdf.AggiuntiTesto(33, 50, formattavalore(rigo.SecondaRataAccIrpefConiugeInteressi, 8));
                pdf.AggiuntiTesto(45, 50, formattavalore(rigo.SecondaRataAccIrpefIConiugeImportoRimb, 8));
                pdf.AggiuntiTesto(69, 50, rigo.SecondaRataAccIrpefConiugeEsito);
                pdf.AggiuntiTesto(21, 54, formattavalore(rigo.SecondaRataCedolareDichImpostaTrat, 8));
                pdf.AggiuntiTesto(33, 54, formattavalore(rigo.SecondaRataCedolareDichInteressi, 8));
                pdf.AggiuntiTesto(45, 54, formattavalore(rigo.SecondaRataCedolareIDichmportoRimborsato, 8));
                pdf.AggiuntiTesto(57, 54, formattavalore(rigo.SecondaRataCedolareDichImportoEffTrat, 8));
                pdf.AggiuntiTesto(69, 54, rigo.SecondaRataCedolareDichEsito);
                pdf.AggiuntiTesto(21, 58, formattavalore(rigo.SecondaRataCedolareConiugeImpostaTrat, 2));
                pdf.AggiuntiTesto(33, 58, formattavalore(rigo.SecondaRataCedolareConiugeInteressi, 8));
                pdf.AggiuntiTesto(45, 58, formattavalore(rigo.SecondaRataCedolareConiugeImportoRimb, 8));
                pdf.AggiuntiTesto(69, 58, rigo.SecondaRataCedolareConiugeEsito);

                //Sesta pagina
                pdf.NuovaPagina();

                // Page six repeats the page header: the padded tax code when it is present, and
                // the progressive at width 4.
                if (anagraficapercipiente.CodiceFiscale != null) pdf.AggiuntiTesto(18, 3, anagraficapercipiente.CodiceFiscale.PadLeft(16));
                pdf.AggiuntiTesto(51, 3, formattavalore(progressivo.Progressivo,4));

                // The rectification block fills rows 7 to 26 in columns 22, 35, 48 and 62. Rows 7
                // and 22 also carry a 2-wide month at column 17.
                pdf.AggiuntiTesto(17, 7, formattavalore(rigo.RettificheMese, 2));
                pdf.AggiuntiTesto(22, 7, formattavalore(rigo.RettificheImpTratSaldoIrpefAPDich, 8));
                pdf.AggiuntiTesto(35, 7, formattavalore(rigo.RettificheImpTratSaldoIrpefAPConiuge, 8));
                pdf.AggiuntiTesto(48, 7, formattavalore(rigo.RettificheImpTratPrimaRataAccIrpefDich, 8));
                pdf.AggiuntiTesto(62, 7, formattavalore(rigo.RettificheImpTratPrimaRataAccIrpefCon, 8));
                pdf.AggiuntiTesto(22, 10, formattavalore(rigo.RettificheImpTratAddRegionaleAPDich, 8));
                pdf.AggiuntiTesto(35, 10, formattavalore(rigo.RettificheImpTratAddRegionaleAPConiuge, 8));
                pdf.AggiuntiTesto(48, 10, formattavalore(rigo.RettificheImpTratSaldoAddComunAPDich, 8));
                pdf.AggiuntiTesto(62, 10, formattavalore(rigo.RettificheImpTratSaldoAddComunAPConiuge, 8));
                pdf.AggiuntiTesto(22, 13, formattavalore(rigo.RettificheImpTratAccontoAddComunDich, 8));
                pdf.AggiuntiTesto(35, 13, formattavalore(rigo.RettificheImpTratAccontoAddComunConiuge, 8));
                pdf.AggiuntiTesto(48, 13, formattavalore(rigo.RettificheImpTratAccontoTassSeparataDich, 8));
                pdf.AggiuntiTesto(62, 13, formattavalore(rigo.RettificheImpTratAccontoTassSeparataCon, 8));
                pdf.AggiuntiTesto(22, 16, formattavalore(rigo.RettificheImpTratImpostaSostDich, 8));
                pdf.AggiuntiTesto(35, 16, formattavalore(rigo.RettificheImpTratImpostaSostConiuge, 8));
                pdf.AggiuntiTesto(48, 16, formattavalore(rigo.RettificheCedolareSeccaDichiarante, 8));
                pdf.AggiuntiTesto(62, 16, formattavalore(rigo.RettificheCedolareSeccaConiuge, 8));
                pdf.AggiuntiTesto(22, 19, formattavalore(rigo.RettifichePrimaRataCedolareDichiarante, 8));
                pdf.AggiuntiTesto(35, 19, formattavalore(rigo.RettifichePrimaRataCedolareConiuge, 8));
                pdf.AggiuntiTesto(48, 19, formattavalore(rigo.RettificheContribSolidDichiarante, 8));
                pdf.AggiuntiTesto(62, 19, formattavalore(rigo.RettificheContribSolidConiuge, 8));
                // The second-instalment rectifications on rows 22 and 26 use only columns 36 and
                // 62, plus the month on row 22.
                pdf.AggiuntiTesto(17, 22, formattavalore(rigo.RettificheSecRataAccIrpefMeseDich, 2));
                pdf.AggiuntiTesto(36, 22, formattavalore(rigo.RettificheSecRataAccIrpefImpTrattDich, 8));
                pdf.AggiuntiTesto(62, 22, formattavalore(rigo.RettificheSecRataAccIrpefImpTrattConiuge, 8));
                pdf.AggiuntiTesto(36, 26, formattavalore(rigo.RettificheSecondaRataCedolareDichiarante, 8));
                pdf.AggiuntiTesto(62, 26, formattavalore(rigo.RettificheSecondaRataCedolareConiuge, 8));
                // Row 29 starts with the raw settlement outcome code. Rows 29 to 64 then list the
                // unreimbursed and unwithheld amounts, four per row. The declarant's pair sits in
                // columns 23 and 34 and the spouse's pair in 50 and 62.
                pdf.AggiuntiTesto(17, 29, rigo.AssistenzaFiscaleEsitoConguagli);
                pdf.AggiuntiTesto(23, 29, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 29, formattavalore(rigo.SaldoIrpefAPDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 29, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 29, formattavalore(rigo.SaldoIrpefAPConiugeNonTrattenuto, 8));

                pdf.AggiuntiTesto(23, 32, formattavalore(rigo.PrimaRataAccIrpefDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(34, 32, formattavalore(rigo.PrimaRataAccIrpefDichNonRimborsato, 8));
                pdf.AggiuntiTesto(50, 32, formattavalore(rigo.PrimaRataAccIrpefConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 32, formattavalore(rigo.PrimaRataAccIrpefConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 35, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 35, formattavalore(rigo.AddRegionaleAPDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 35, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 35, formattavalore(rigo.AddRegionaleAPConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 38, formattavalore(rigo.AccontoAddComunDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 38, formattavalore(rigo.AccontoAddComunDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 38, formattavalore(rigo.AccontoAddComunConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 38, formattavalore(rigo.AccontoAddComunConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 41, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 41, formattavalore(rigo.SaldoAddComunAPDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 41, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 41, formattavalore(rigo.SaldoAddComunAPConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 44, formattavalore(rigo.SecondaRataAccIrpefDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 44, formattavalore(rigo.SecondaRataAccIrpefDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 44, formattavalore(rigo.SecondaRataAccIrpefConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 44, formattavalore(rigo.SecondaRataAccIrpefConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 47, formattavalore(rigo.AccontoTassSeparataDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 47, formattavalore(rigo.AccontoTassSeparataDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 47, formattavalore(rigo.AccontoTassSeparataConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 47, formattavalore(rigo.AccontoTassSeparataConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 50, formattavalore(rigo.ImpostaSostPremiDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 50, formattavalore(rigo.ImpostaSostPremiDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 50, formattavalore(rigo.ImpostaSostPremiConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 50, formattavalore(rigo.ImpostaSostPremiConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 53, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 53, formattavalore(rigo.CedolareSeccaDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 53, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 53, formattavalore(rigo.CedolareSeccaConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 56, formattavalore(rigo.PrimaRataCedolareDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 56, formattavalore(rigo.PrimaRataCedolareDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 56, formattavalore(rigo.PrimaRataCedolareConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 56, formattavalore(rigo.PrimaRataCedolareConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 60, formattavalore(rigo.SecondaRataCedolareDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 60, formattavalore(rigo.SecondaRataCedolareDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 60, formattavalore(rigo.SecondaRataCedolareConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 60, formattavalore(rigo.SecondaRataCedolareConiugeNonTrattenuto, 8));
                pdf.AggiuntiTesto(23, 64, formattavalore(rigo.ContribSolidDichNonRimborsato, 8));
                pdf.AggiuntiTesto(34, 64, formattavalore(rigo.ContribSolidDichNonTrattenuto, 8));
                pdf.AggiuntiTesto(50, 64, formattavalore(rigo.ContribSolidConiugeNonRimborsato, 8));
                pdf.AggiuntiTesto(62, 64, formattavalore(rigo.ContribSolidConiugeNonTrattenuto, 8));
                // Row 67 closes the last page with the assistance flag and the tax code of whoever
                // gave the assistance. It also holds a 4-wide registration number and the two
                // receipt dates.
                pdf.AggiuntiTesto(17, 67, formattavalore(rigo.AssistenzaPrestataDalSostituto));
                pdf.AggiuntiTesto(21, 67, rigo.AssistenzaFiscaleCodiceFiscale);
                pdf.AggiuntiTesto(40, 67, formattavalore(rigo.NumeroIscrizioneAlboCAAF, 4));
                // The two receipt dates are printed with their plain ToString and only when they
                // are not null. They have no fixed pattern like the enrolment date on page one, so
                // their text follows the value's default formatting.
                if(rigo.DataRicezione730!=null)pdf.AggiuntiTesto(51, 67, rigo.DataRicezione730.ToString());
                if (rigo.DataRicezione730Rettificativo != null) pdf.AggiuntiTesto(64, 67, rigo.DataRicezione730Rettificativo.ToString());

                // The row's six pages are streamed and appended to the combined document only
                // after every page is filled. An exception anywhere in this row leaves earlier
                // rows in Pdf770 and nothing from the current one.
                Pdf770.AggiungiPdf(pdf.StreamPdf());
            }

        }  
    }
}
