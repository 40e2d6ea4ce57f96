/*
 * Fills yearly PDF form templates with one company's tax code and figures, and appends each filled
 * clone to a shared MergePdf, so the order of the calls sets the page order of the merged
 * document. stampaSS2015 builds one two-page SS clone for each Quadross row, in IdEstinto order.
 * stampaSY builds a single SY clone whose field layout depends on AnnoModello. From 2016 it may
 * add a second page of foreign rows read through the provider field. When AnnoModello is 2018,
 * stampaSY first emits an SS page from stampaSS2018, which prints only totals that the provider
 * computes. AnnoModello picks the template and layout, while AnnoRedditi keys the provider
 * queries.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using System.Windows.Controls;
using DichiarazioniAnnuali.DataAccess;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Produces no pages at all when there are no rows. Otherwise it appends one clone per row
        /// to pdf, each built from the template named "QUADROSS" plus AnnoModello, so an
        /// AnnoModello with no matching template affects every row alike.
        /// </summary>
        private void stampaSS2015(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadross> datiss)
        {
            // A null and an empty collection are treated the same: the method returns before
            // anything is added to pdf, so the merged document gets no SS pages.
            if (datiss == null || datiss.Count == 0)
                return;
            // LINQ OrderBy is stable, so rows with equal IdEstinto keep their collection order.
            // Null keys sort before non-null ones under the default comparer, so rows without an
            // IdEstinto are printed first.
            foreach (Quadross x in datiss.OrderBy(x => x.IdEstinto))
            {

                // A fresh clone for each row means no text carries over between rows. Every field
                // written below belongs to the current row x only.
                ClonePdf qp = new ClonePdf("QUADROSS" + AnnoModello.ToString());

                // The company tax code is passed through scrivalternato with 16. The same header
                // pair (32,6) and (57,10) is used by the SY and 2018 SS pages as well.
                qp.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // The row's Progressivo goes into the header, and is then repeated on the second
                // page at (68,3), so both pages of a row show the same number.
                qp.AggiuntiTesto(57, 10, scrivalternato(x.Progressivo.ToString(), 2));
                // Only rows linked to an IdEstinto get the extra code from
                // provider.GetCodiceFiscaleEstinto. For rows without one, the field at (53,12)
                // stays as the template has it.
                if (x.IdEstinto != null)
                    qp.AggiuntiTesto(53, 12, provider.GetCodiceFiscaleEstinto(x.IdEstinto));

                // The first page is laid out as a grid. Columns sit at 17, 28, 39, 50 and 61,
                // eleven units apart, and field rows sit three units apart (16, 19, 22, 25, ...).
                // Every amount goes through formattavalore with the same second argument 8.
                qp.AggiuntiTesto(17, 16, formattavalore(x.RitenuteIrpef, 8));
                qp.AggiuntiTesto(28, 16, formattavalore(x.RitenuteIrpefSospese, 8));
                qp.AggiuntiTesto(39, 16, formattavalore(x.CreditiRecuperati, 8));
                qp.AggiuntiTesto(50, 16, formattavalore(x.AddizionaleRegionaleAnnoPrec, 8));
                qp.AggiuntiTesto(61, 16, formattavalore(x.AddizionaleRegionaleRapportiCessati, 8));

                qp.AggiuntiTesto(17, 19, formattavalore(x.AddizionaleRegionaleSospesa, 8));
                qp.AggiuntiTesto(28, 19, formattavalore(x.IrpefPost2802, 8));
                qp.AggiuntiTesto(39, 19, formattavalore(x.AddizionaleComunaleAnnoPrec, 8));
                qp.AggiuntiTesto(50, 19, formattavalore(x.AddizionaleComunaleAcconto, 8));
                qp.AggiuntiTesto(61, 19, formattavalore(x.AddizionaleComunaleRapportiCessati, 8));

                qp.AggiuntiTesto(17, 22, formattavalore(x.AddizionaleComunaleSaldoSospesa, 8));
                qp.AggiuntiTesto(28, 22, formattavalore(x.AddizionaleComunaleAccontoSospesa, 8));
                qp.AggiuntiTesto(39, 22, formattavalore(x.ContributoSolidarieta, 8));
                qp.AggiuntiTesto(50, 22, formattavalore(x.ContributoSolidarietaSospesa, 8));

                qp.AggiuntiTesto(17, 25, formattavalore(x.RitenuteOperate, 8));
                qp.AggiuntiTesto(28, 25, formattavalore(x.RitenuteSospese, 8));

                qp.AggiuntiTesto(17, 29, formattavalore(x.RitenuteIrpefImposta, 8));
                qp.AggiuntiTesto(28, 29, formattavalore(x.RitenuteIrpefImpostaSospese, 8));
                qp.AggiuntiTesto(39, 29, formattavalore(x.LSURitenuteIrpef, 8));
                qp.AggiuntiTesto(50, 29, formattavalore(x.LSUIrpefSospesa, 8));
                qp.AggiuntiTesto(61, 29, formattavalore(x.LSUAddizionaleRegionale, 8));

                qp.AggiuntiTesto(17, 29, formattavalore(x.RitenuteIrpefImposta, 8));
                qp.AggiuntiTesto(61, 29, formattavalore(x.LSUAddizionaleRegionale, 8));
                qp.AggiuntiTesto(17, 32, formattavalore(x.LSUAddizionaleRegionaleSospesa, 8));

                // The rows at 35 and 38 each hold only a pair, in the first two columns 17 and 28:
                // the separate-taxation values and the TFR values.
                qp.AggiuntiTesto(17, 35, formattavalore(x.RitenuteOperateTassazioneSeparata, 8));
                qp.AggiuntiTesto(28, 35, formattavalore(x.RitenuteSospeseTassazioneSeparata, 8));
                qp.AggiuntiTesto(17, 38, formattavalore(x.RitenuteOperateTFR, 8));
                qp.AggiuntiTesto(28, 38, formattavalore(x.RitenuteSospeseTFR, 8));

                // From row 41 through row 59, the fields come in pairs. Each AF amount is followed
                // by its matching Interessi amount one column to the right. Two pairs share a row
                // in columns 17/28 and 39/50, except rows 44 and 59, which hold one pair each.
                qp.AggiuntiTesto(17, 41, formattavalore(x.AFSaldoIRPEFAnnoPrecedente, 8));
                qp.AggiuntiTesto(28, 41, formattavalore(x.AFSaldoIRPEFAnnoPrecedenteInteressi, 8));
                qp.AggiuntiTesto(39, 41, formattavalore(x.AFPrimoAccontoIRPEF, 8));
                qp.AggiuntiTesto(50, 41, formattavalore(x.AFPrimoAccontoIRPEFInteressi, 8));
                qp.AggiuntiTesto(17, 44, formattavalore(x.AFAddizionaleRegionaleAnnoPrecedente, 8));
                qp.AggiuntiTesto(28, 44, formattavalore(x.AFAddizionaleRegionaleAnnoPrecInteressi, 8));
                qp.AggiuntiTesto(17, 47, formattavalore(x.AFSaldoAddComunaleAnnoPrec, 8));
                qp.AggiuntiTesto(28, 47, formattavalore(x.AFSaldoAddComunaleAnnoPrecInteressi, 8));
                qp.AggiuntiTesto(39, 47, formattavalore(x.AFAddizionaleComunale, 8));
                qp.AggiuntiTesto(50, 47, formattavalore(x.AFAddizionaleComunaleInteressi, 8));
                qp.AggiuntiTesto(17, 50, formattavalore(x.AFSecondoAccontoIRPEF, 8));
                qp.AggiuntiTesto(28, 50, formattavalore(x.AFSecondoAccontoIRPEFInteressi, 8));
                qp.AggiuntiTesto(39, 50, formattavalore(x.AFAccontoTassSeparata, 8));
                qp.AggiuntiTesto(50, 50, formattavalore(x.AFAccontoTassSeparataInteressi, 8));
                qp.AggiuntiTesto(17, 53, formattavalore(x.AFImpostaPremi, 8));
                qp.AggiuntiTesto(28, 53, formattavalore(x.AFImpostaPremiInteressi, 8));
                qp.AggiuntiTesto(39, 53, formattavalore(x.AFCedolareSeccaAnnoPrec, 8));
                qp.AggiuntiTesto(50, 53, formattavalore(x.AFCedolareSeccaAnnoPrecInteressi, 8));
                qp.AggiuntiTesto(17, 56, formattavalore(x.AFCedolareSeccaPrimaRata, 8));
                qp.AggiuntiTesto(28, 56, formattavalore(x.AFCedolareSeccaPrimaRataInteressi, 8));
                qp.AggiuntiTesto(39, 56, formattavalore(x.AFContributoSolidarieta, 8));
                qp.AggiuntiTesto(50, 56, formattavalore(x.AFContributoSolidarietaInteressi, 8));
                qp.AggiuntiTesto(17, 59, formattavalore(x.AFSecondaRataCedolareSecca, 8));
                qp.AggiuntiTesto(28, 59, formattavalore(x.AFSecondaRataCedolareSeccaInteressi, 8));

                // Everything written after NuovaPagina lands on the clone's second page. For that
                // reason the row-1 field values below must stay after this call, or they would
                // overwrite page-one positions.
                qp.NuovaPagina();

                // Unlike the first page, the tax code here is written as is, without
                // scrivalternato, at a different position (16,3).
                qp.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
                qp.AggiuntiTesto(68, 3, scrivalternato(x.Progressivo.ToString(), 2));

                // The LA rows at 7, 10 and 13 each fill three columns (17, 28, 39), with one field
                // each for the acconto, imposta and sospesa values.
                qp.AggiuntiTesto(17, 7, formattavalore(x.LARitenuteAcconto, 8));
                qp.AggiuntiTesto(28, 7, formattavalore(x.LARitenuteImposta, 8));
                qp.AggiuntiTesto(39, 7, formattavalore(x.LARitenuteSospese, 8));

                qp.AggiuntiTesto(17, 10, formattavalore(x.LAAddizionaleRegionaleAcconto, 8));
                qp.AggiuntiTesto(28, 10, formattavalore(x.LAAddizionaleRegionaleImposta, 8));
                qp.AggiuntiTesto(39, 10, formattavalore(x.LAAddizionaleRegionaleSospesa, 8));

                qp.AggiuntiTesto(17, 13, formattavalore(x.LAAddizionaleComunaleAcconto, 8));
                qp.AggiuntiTesto(28, 13, formattavalore(x.LAAddizionaleComunaleImposta, 8));
                qp.AggiuntiTesto(39, 13, formattavalore(x.LAAddizionaleComunaleSospesa, 8));

                // The OS fields continue the same column grid in rows 16, 20, 23 and 27. The block
                // ends at row 27, and after it the clone is streamed out.
                qp.AggiuntiTesto(17, 16, formattavalore(x.OSAddizRegionaleAnnoPrecNonTratt, 8));
                qp.AggiuntiTesto(28, 16, formattavalore(x.OSAddizComSaldoAnnoPrecNonTratt, 8));
                qp.AggiuntiTesto(39, 16, formattavalore(x.OSAddizionaleComunaleAcconto, 8));

                qp.AggiuntiTesto(17, 20, formattavalore(x.OSSaldoIRPEFAnnoPrec, 8));
                qp.AggiuntiTesto(28, 20, formattavalore(x.OSPrimoAccontoIRPEF, 8));
                qp.AggiuntiTesto(39, 20, formattavalore(x.OSAddizionaleRegionaleAnnoPrec, 8));
                qp.AggiuntiTesto(50, 20, formattavalore(x.OSSaldoAddizComunaleAnnoPrec, 8));

                qp.AggiuntiTesto(17, 23, formattavalore(x.OSAccontoAddizComunale, 8));
                qp.AggiuntiTesto(28, 23, formattavalore(x.OSSecondoAccontoIRPEF, 8));
                qp.AggiuntiTesto(39, 23, formattavalore(x.OSAccontoTassazioneSeparata, 8));
                qp.AggiuntiTesto(50, 23, formattavalore(x.OSImpostaSostitutivaPremi, 8));

                qp.AggiuntiTesto(17, 27, formattavalore(x.OSCedolareSeccaAnnoPrec, 8));
                qp.AggiuntiTesto(28, 27, formattavalore(x.OSPrimaRataCedolareSecca, 8));
                qp.AggiuntiTesto(39, 27, formattavalore(x.OSSecondaRataCedolareSecca, 8));
                qp.AggiuntiTesto(50, 27, formattavalore(x.OSContributoSolidarieta, 8));

                // Each row produces bridator own two-page clone, which is appended in the sorted order.
                pdf.AggiungiPdf(qp.StreamPdf());
            }
        }

        /// <summary>
        /// Writes the SY form for one company. Before that, in 2018 only, it writes an SS page. The
        /// SY content is always a single clone appended at the end, and its field layout is chosen
        /// by AnnoModello.
        /// </summary>
        private void stampaSY(MergePdf pdf, Aziende aziendadastampare, Quadrosy datisy)
        {
            // A null datisy stops everything, including the 2018 SS page below. That page is
            // therefore printed only when SY data exists.
            if (datisy == null)
                return;

            // The SS page is appended to pdf before the SY clone is even created, so in a 2018 run
            // it comes just ahead of the SY pages in the merged output.
            if(AnnoModello == 2018)
            {
                stampaSS2018(pdf, aziendadastampare);
            }

            // The template name is built the same way as for SS, from "QUADROSY" and AnnoModello.
            ClonePdf qp = new ClonePdf("QUADROSY" + AnnoModello.ToString());

            qp.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            // The progressive number is always "1", because one SY clone is printed per call,
            // unlike SS, which numbers each row.
            qp.AggiuntiTesto(57, 10, scrivalternato("1", 2));

            // Years before 2016 place the SY002–SY006 blocks at the top, starting at row 16, and
            // the SY007–SY015 blocks below them. Every later year, 2018 included, takes the else
            // branch. That branch reorders the blocks and can add the foreign-row page.
            if (AnnoModello < 2016)
            {
                // In this layout each SY002–SY006 block spans two rows. Its first two fields are
                // written as is, then there are two amounts with argument 8 at columns 18 and 35,
                // and a third at column 50 through the one-argument formattavalore.
                qp.AggiuntiTesto(18, 16, datisy.SY002001);
                qp.AggiuntiTesto(36, 16, datisy.SY002002);
                qp.AggiuntiTesto(18, 19, formattavalore(datisy.SY002003, 8));
                qp.AggiuntiTesto(35, 19, formattavalore(datisy.SY002004, 8));
                qp.AggiuntiTesto(50, 19, formattavalore(datisy.SY002005));
                qp.AggiuntiTesto(18, 21, datisy.SY003001);
                qp.AggiuntiTesto(36, 21, datisy.SY003002);
                qp.AggiuntiTesto(18, 23, formattavalore(datisy.SY003003, 8));
                qp.AggiuntiTesto(35, 23, formattavalore(datisy.SY003004, 8));
                qp.AggiuntiTesto(50, 23, formattavalore(datisy.SY003005));
                qp.AggiuntiTesto(18, 25, datisy.SY004001);
                qp.AggiuntiTesto(36, 25, datisy.SY004002);
                qp.AggiuntiTesto(18, 27, formattavalore(datisy.SY004003, 8));
                qp.AggiuntiTesto(35, 27, formattavalore(datisy.SY004004, 8));
                qp.AggiuntiTesto(50, 27, formattavalore(datisy.SY004005));
                qp.AggiuntiTesto(18, 29, datisy.SY005001);
                qp.AggiuntiTesto(36, 29, datisy.SY005002);
                qp.AggiuntiTesto(18, 31, formattavalore(datisy.SY005003, 8));
                qp.AggiuntiTesto(35, 31, formattavalore(datisy.SY005004, 8));
                qp.AggiuntiTesto(50, 31, formattavalore(datisy.SY005005));
                qp.AggiuntiTesto(18, 33, datisy.SY006001);
                qp.AggiuntiTesto(36, 33, datisy.SY006002);
                qp.AggiuntiTesto(18, 35, formattavalore(datisy.SY006003, 8));
                qp.AggiuntiTesto(35, 35, formattavalore(datisy.SY006004, 8));
                qp.AggiuntiTesto(50, 35, formattavalore(datisy.SY006005));

                // The blocks from SY007 to SY011 each span two rows with eleven fields. The
                // eight-wide amounts alternate with single-width values, which use formattavalore
                // with 1. On the second row, a value with 1 at column 32 sits between the amounts
                // at 18 and 38.
                qp.AggiuntiTesto(18, 38, datisy.SY007001);
                qp.AggiuntiTesto(38, 38, formattavalore(datisy.SY007002, 8));
                qp.AggiuntiTesto(50, 38, formattavalore(datisy.SY007003,1));
                qp.AggiuntiTesto(57, 38, formattavalore(datisy.SY007004, 8));
                qp.AggiuntiTesto(69, 38, formattavalore(datisy.SY007005, 1));
                qp.AggiuntiTesto(18, 41, formattavalore(datisy.SY007006, 8));
                qp.AggiuntiTesto(32, 41, formattavalore(datisy.SY007007,1));
                qp.AggiuntiTesto(38, 41, formattavalore(datisy.SY007008, 8));
                qp.AggiuntiTesto(50, 41, formattavalore(datisy.SY007009,1));
                qp.AggiuntiTesto(57, 41, formattavalore(datisy.SY007010, 8));
                qp.AggiuntiTesto(69, 41, formattavalore(datisy.SY007011, 1));

                qp.AggiuntiTesto(18, 43, datisy.SY008001);
                qp.AggiuntiTesto(38, 43, formattavalore(datisy.SY008002, 8));
                qp.AggiuntiTesto(50, 43, formattavalore(datisy.SY008003, 1));
                qp.AggiuntiTesto(57, 43, formattavalore(datisy.SY008004, 8));
                qp.AggiuntiTesto(69, 43, formattavalore(datisy.SY008005, 1));
                qp.AggiuntiTesto(18, 45, formattavalore(datisy.SY008006, 8));
                qp.AggiuntiTesto(32, 45, formattavalore(datisy.SY008007, 1));
                qp.AggiuntiTesto(38, 45, formattavalore(datisy.SY008008, 8));
                qp.AggiuntiTesto(50, 45, formattavalore(datisy.SY008009, 1));
                qp.AggiuntiTesto(57, 45, formattavalore(datisy.SY008010, 8));
                qp.AggiuntiTesto(69, 45, formattavalore(datisy.SY008011, 1));

                qp.AggiuntiTesto(18, 47, datisy.SY009001);
                qp.AggiuntiTesto(38, 47, formattavalore(datisy.SY009002, 8));
                qp.AggiuntiTesto(50, 47, formattavalore(datisy.SY009003, 1));
                qp.AggiuntiTesto(57, 47, formattavalore(datisy.SY009004, 8));
                qp.AggiuntiTesto(69, 47, formattavalore(datisy.SY009005, 1));
                qp.AggiuntiTesto(18, 49, formattavalore(datisy.SY009006, 8));
                qp.AggiuntiTesto(32, 49, formattavalore(datisy.SY009007, 1));
                qp.AggiuntiTesto(38, 49, formattavalore(datisy.SY009008, 8));
                qp.AggiuntiTesto(50, 49, formattavalore(datisy.SY009009, 1));
                qp.AggiuntiTesto(57, 49, formattavalore(datisy.SY009010, 8));
                qp.AggiuntiTesto(69, 49, formattavalore(datisy.SY009011, 1));

                qp.AggiuntiTesto(18, 51, datisy.SY010001);
                qp.AggiuntiTesto(38, 51, formattavalore(datisy.SY010002, 8));
                qp.AggiuntiTesto(50, 51, formattavalore(datisy.SY010003, 1));
                qp.AggiuntiTesto(57, 51, formattavalore(datisy.SY010004, 8));
                qp.AggiuntiTesto(69, 51, formattavalore(datisy.SY010005, 1));
                qp.AggiuntiTesto(18, 53, formattavalore(datisy.SY010006, 8));
                qp.AggiuntiTesto(32, 53, formattavalore(datisy.SY010007, 1));
                qp.AggiuntiTesto(38, 53, formattavalore(datisy.SY010008, 8));
                qp.AggiuntiTesto(50, 53, formattavalore(datisy.SY010009, 1));
                qp.AggiuntiTesto(57, 53, formattavalore(datisy.SY010010, 8));
                qp.AggiuntiTesto(69, 53, formattavalore(datisy.SY010011, 1));

                qp.AggiuntiTesto(18, 55, datisy.SY011001);
                qp.AggiuntiTesto(38, 55, formattavalore(datisy.SY011002, 8));
                qp.AggiuntiTesto(50, 55, formattavalore(datisy.SY011003, 1));
                qp.AggiuntiTesto(57, 55, formattavalore(datisy.SY011004, 8));
                qp.AggiuntiTesto(69, 55, formattavalore(datisy.SY011005, 1));
                qp.AggiuntiTesto(18, 57, formattavalore(datisy.SY011006, 8));
                qp.AggiuntiTesto(32, 57, formattavalore(datisy.SY011007, 1));
                qp.AggiuntiTesto(38, 57, formattavalore(datisy.SY011008, 8));
                qp.AggiuntiTesto(50, 57, formattavalore(datisy.SY011009, 1));
                qp.AggiuntiTesto(57, 57, formattavalore(datisy.SY011010, 8));
                qp.AggiuntiTesto(69, 57, formattavalore(datisy.SY011011, 1));

                // SY012 through SY015 are short blocks of three fields on one row, two rows apart
                // (60, 62, 64, 66). Their width-1 value is at column 52 rather than 50.
                qp.AggiuntiTesto(18, 60, datisy.SY012001);
                qp.AggiuntiTesto(38, 60, formattavalore(datisy.SY012002, 8));
                qp.AggiuntiTesto(52, 60, formattavalore(datisy.SY012003, 1));

                qp.AggiuntiTesto(18, 62, datisy.SY013001);
                qp.AggiuntiTesto(38, 62, formattavalore(datisy.SY013002, 8));
                qp.AggiuntiTesto(52, 62, formattavalore(datisy.SY013003, 1));

                qp.AggiuntiTesto(18, 64, datisy.SY014001);
                qp.AggiuntiTesto(38, 64, formattavalore(datisy.SY014002, 8));
                qp.AggiuntiTesto(52, 64, formattavalore(datisy.SY014003, 1));

                qp.AggiuntiTesto(18, 66, datisy.SY015001);
                qp.AggiuntiTesto(38, 66, formattavalore(datisy.SY015002, 8));
                qp.AggiuntiTesto(52, 66, formattavalore(datisy.SY015003, 1));
            }
            else
            {
                // In the later layout the SY007–SY011 blocks move up to start at row 16, using the
                // same columns and widths as before.
                qp.AggiuntiTesto(18, 16, datisy.SY007001);
                qp.AggiuntiTesto(38, 16, formattavalore(datisy.SY007002, 8));
                qp.AggiuntiTesto(50, 16, formattavalore(datisy.SY007003, 1));
                qp.AggiuntiTesto(57, 16, formattavalore(datisy.SY007004, 8));
                qp.AggiuntiTesto(69, 16, formattavalore(datisy.SY007005, 1));
                qp.AggiuntiTesto(18, 19, formattavalore(datisy.SY007006, 8));
                qp.AggiuntiTesto(32, 19, formattavalore(datisy.SY007007, 1));
                qp.AggiuntiTesto(38, 19, formattavalore(datisy.SY007008, 8));
                qp.AggiuntiTesto(50, 19, formattavalore(datisy.SY007009, 1));
                qp.AggiuntiTesto(57, 19, formattavalore(datisy.SY007010, 8));
                qp.AggiuntiTesto(69, 19, formattavalore(datisy.SY007011, 1));

                qp.AggiuntiTesto(18, 21, datisy.SY008001);
                qp.AggiuntiTesto(38, 21, formattavalore(datisy.SY008002, 8));
                qp.AggiuntiTesto(50, 21, formattavalore(datisy.SY008003, 1));
                qp.AggiuntiTesto(57, 21, formattavalore(datisy.SY008004, 8));
                qp.AggiuntiTesto(69, 21, formattavalore(datisy.SY008005, 1));
                qp.AggiuntiTesto(18, 23, formattavalore(datisy.SY008006, 8));
                qp.AggiuntiTesto(32, 23, formattavalore(datisy.SY008007, 1));
                qp.AggiuntiTesto(38, 23, formattavalore(datisy.SY008008, 8));
                qp.AggiuntiTesto(50, 23, formattavalore(datisy.SY008009, 1));
                qp.AggiuntiTesto(57, 23, formattavalore(datisy.SY008010, 8));
                qp.AggiuntiTesto(69, 23, formattavalore(datisy.SY008011, 1));

                qp.AggiuntiTesto(18, 25, datisy.SY009001);
                qp.AggiuntiTesto(38, 25, formattavalore(datisy.SY009002, 8));
                qp.AggiuntiTesto(50, 25, formattavalore(datisy.SY009003, 1));
                qp.AggiuntiTesto(57, 25, formattavalore(datisy.SY009004, 8));
                qp.AggiuntiTesto(69, 25, formattavalore(datisy.SY009005, 1));
                qp.AggiuntiTesto(18, 27, formattavalore(datisy.SY009006, 8));
                qp.AggiuntiTesto(32, 27, formattavalore(datisy.SY009007, 1));
                qp.AggiuntiTesto(38, 27, formattavalore(datisy.SY009008, 8));
                qp.AggiuntiTesto(50, 27, formattavalore(datisy.SY009009, 1));
                qp.AggiuntiTesto(57, 27, formattavalore(datisy.SY009010, 8));
                qp.AggiuntiTesto(69, 27, formattavalore(datisy.SY009011, 1));

                qp.AggiuntiTesto(18, 29, datisy.SY010001);
                qp.AggiuntiTesto(38, 29, formattavalore(datisy.SY010002, 8));
                qp.AggiuntiTesto(50, 29, formattavalore(datisy.SY010003, 1));
                qp.AggiuntiTesto(57, 29, formattavalore(datisy.SY010004, 8));
                qp.AggiuntiTesto(69, 29, formattavalore(datisy.SY010005, 1));
                qp.AggiuntiTesto(18, 31, formattavalore(datisy.SY010006, 8));
                qp.AggiuntiTesto(32, 31, formattavalore(datisy.SY010007, 1));
                qp.AggiuntiTesto(38, 31, formattavalore(datisy.SY010008, 8));
                qp.AggiuntiTesto(50, 31, formattavalore(datisy.SY010009, 1));
                qp.AggiuntiTesto(57, 31, formattavalore(datisy.SY010010, 8));
                qp.AggiuntiTesto(69, 31, formattavalore(datisy.SY010011, 1));

                qp.AggiuntiTesto(18, 33, datisy.SY011001);
                qp.AggiuntiTesto(38, 33, formattavalore(datisy.SY011002, 8));
                qp.AggiuntiTesto(50, 33, formattavalore(datisy.SY011003, 1));
                qp.AggiuntiTesto(57, 33, formattavalore(datisy.SY011004, 8));
                qp.AggiuntiTesto(69, 33, formattavalore(datisy.SY011005, 1));
                qp.AggiuntiTesto(18, 35, formattavalore(datisy.SY011006, 8));
                qp.AggiuntiTesto(32, 35, formattavalore(datisy.SY011007, 1));
                qp.AggiuntiTesto(38, 35, formattavalore(datisy.SY011008, 8));
                qp.AggiuntiTesto(50, 35, formattavalore(datisy.SY011009, 1));
                qp.AggiuntiTesto(57, 35, formattavalore(datisy.SY011010, 8));
                qp.AggiuntiTesto(69, 35, formattavalore(datisy.SY011011, 1));

                // The SY002–SY006 blocks move below, to rows 38–46. They shrink to three fields
                // each, with the amount in SY0xx003 at column 57, and the SY0xx004/005 fields are
                // not printed here.
                qp.AggiuntiTesto(18, 38, datisy.SY002001);
                qp.AggiuntiTesto(36, 38, datisy.SY002002);
                qp.AggiuntiTesto(57, 38, formattavalore(datisy.SY002003, 8));

                qp.AggiuntiTesto(18, 40, datisy.SY003001);
                qp.AggiuntiTesto(36, 40, datisy.SY003002);
                qp.AggiuntiTesto(57, 40, formattavalore(datisy.SY003003, 8));

                qp.AggiuntiTesto(18, 42, datisy.SY004001);
                qp.AggiuntiTesto(36, 42, datisy.SY004002);
                qp.AggiuntiTesto(57, 42, formattavalore(datisy.SY004003, 8));

                qp.AggiuntiTesto(18, 44, datisy.SY005001);
                qp.AggiuntiTesto(36, 44, datisy.SY005002);
                qp.AggiuntiTesto(57, 44, formattavalore(datisy.SY005003, 8));

                qp.AggiuntiTesto(18, 46, datisy.SY006001);
                qp.AggiuntiTesto(36, 46, datisy.SY006002);
                qp.AggiuntiTesto(57, 46, formattavalore(datisy.SY006003, 8));

                // The SY012–SY015 blocks keep their three-field shape, now at rows 49–55.
                qp.AggiuntiTesto(18, 49, datisy.SY012001);
                qp.AggiuntiTesto(38, 49, formattavalore(datisy.SY012002, 8));
                qp.AggiuntiTesto(52, 49, formattavalore(datisy.SY012003, 1));

                qp.AggiuntiTesto(18, 51, datisy.SY013001);
                qp.AggiuntiTesto(38, 51, formattavalore(datisy.SY013002, 8));
                qp.AggiuntiTesto(52, 51, formattavalore(datisy.SY013003, 1));

                qp.AggiuntiTesto(18, 53, datisy.SY014001);
                qp.AggiuntiTesto(38, 53, formattavalore(datisy.SY014002, 8));
                qp.AggiuntiTesto(52, 53, formattavalore(datisy.SY014003, 1));

                qp.AggiuntiTesto(18, 55, datisy.SY015001);
                qp.AggiuntiTesto(38, 55, formattavalore(datisy.SY015002, 8));
                qp.AggiuntiTesto(52, 55, formattavalore(datisy.SY015003, 1));


                // The foreign rows are looked up by company Id and AnnoRedditi, not by
                // AnnoModello. Only this branch does the lookup, so layouts before 2016 never get
                // the extra page.
                var q = provider.GetQuadriSYEstero(aziendadastampare.Id, AnnoRedditi);
                // The second page is opened only if the lookup returns at least one row. Otherwise
                // nothing is written past the first page of the clone.
                if (q != null && q.Count>0)
                {
                    // index_p2 counts the foreign rows after the first one that have already been
                    // written. It offsets each later block downward on the page.
                    int index_p2 = 0;
                    qp.NuovaPagina();
                    // The second-page header repeats the company tax code, written as is, and the
                    // same fixed progressive "1" as the first page.
                    qp.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);
                    qp.AggiuntiTesto(66, 3, scrivalternato("1", 2));
                    foreach(Quadrosyesteri d in q)
                    {
                        // The element equal to q.First() fills a fixed block at rows 7 to 19.
                        // Every other element goes to the lower area, whose rows depend on
                        // index_p2.
                        if (d == q.First())
                        {
                            qp.AggiuntiTesto(18, 7, d.SY016001);
                            qp.AggiuntiTesto(38, 7, d.SY016002);
                            // Only the exact string "M" marks the box at column 56. Any other
                            // value, null included, marks the box at column 60, so exactly one of
                            // the two is always set.
                            if(d.SY016003 == "M")
                                qp.AggiuntiTesto(56, 7, "X");
                            else
                                qp.AggiuntiTesto(60, 7, "X");
                            // SY016004 uses the one-argument formattavalore, unlike the other
                            // amounts in the block, which pass 8.
                            qp.AggiuntiTesto(62, 7, formattavalore(d.SY016004));
                            qp.AggiuntiTesto(18, 10, d.SY016005);
                            qp.AggiuntiTesto(36, 10, d.SY016006);
                            qp.AggiuntiTesto(18, 13, d.SY016007);
                            qp.AggiuntiTesto(65, 13, d.SY016008);
                            qp.AggiuntiTesto(18, 16, d.SY016009);
                            qp.AggiuntiTesto(24, 16, formattavalore(d.SY016010, 8));
                            qp.AggiuntiTesto(38, 16, formattavalore(d.SY016011, 8));
                            qp.AggiuntiTesto(50, 16, formattavalore(d.SY016012, 8));
                            qp.AggiuntiTesto(62, 16, formattavalore(d.SY016013, 8));
                            qp.AggiuntiTesto(20, 19, formattavalore(d.SY016014, 8));
                            qp.AggiuntiTesto(32, 19, formattavalore(d.SY016015, 8));
                        }
                        else
                        {
                            // For the second foreign row index_p2 is 0, so its fields land on rows
                            // 21, 23, 25, 27 and 29. Each later row has index_p2 one higher, which
                            // moves all of its rows down by one.
                            qp.AggiuntiTesto(18, 21+index_p2, d.SY016001);
                            qp.AggiuntiTesto(38, 21+index_p2, d.SY016002);
                            if (d.SY016003 == "M")
                                qp.AggiuntiTesto(56, 21+index_p2, "X");
                            else
                                qp.AggiuntiTesto(60, 21+index_p2, "X");
                            qp.AggiuntiTesto(62, 21+index_p2, formattavalore(d.SY016004));
                            qp.AggiuntiTesto(18, 23+index_p2, d.SY016005);
                            qp.AggiuntiTesto(36, 23+index_p2, d.SY016006);
                            qp.AggiuntiTesto(18, 25+index_p2, d.SY016007);
                            qp.AggiuntiTesto(65, 25+index_p2, d.SY016008);
                            qp.AggiuntiTesto(18, 27+index_p2, d.SY016009);
                            qp.AggiuntiTesto(24, 27+index_p2, formattavalore(d.SY016010, 8));
                            qp.AggiuntiTesto(38, 27+index_p2, formattavalore(d.SY016011, 8));
                            qp.AggiuntiTesto(50, 27+index_p2, formattavalore(d.SY016012, 8));
                            qp.AggiuntiTesto(62, 27+index_p2, formattavalore(d.SY016013, 8));
                            qp.AggiuntiTesto(20, 29+index_p2, formattavalore(d.SY016014, 8));
                            qp.AggiuntiTesto(32, 29+index_p2, formattavalore(d.SY016015, 8));
                            // The increment follows the writes, so the offset used by the second
                            // row is 0 and the third row uses 1.
                            index_p2++;
                        }
                    }
                }
            }
            // The clone is appended in both layout branches, and always after the 2018 SS page
            // when one was written.
            pdf.AggiungiPdf(qp.StreamPdf());
        }

        private void stampaSS2018(MergePdf pdf, Aziende aziendadastampare)
        {
            // The 2018 SS page carries only the header and the two SY credit totals. Bridator other
            // fields stay blank.
            ClonePdf qp = new ClonePdf("QUADROSS" + AnnoModello.ToString());

            // The header repeats the SY layout: the tax code through scrivalternato with 16, and
            // the fixed progressive "1".
            qp.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            qp.AggiuntiTesto(57, 10, scrivalternato("1", 2));

            // Both totals start as null and are passed by ref. Whatever CalcolaTotaliSY does not
            // assign reaches formattavalore as null.
            decimal? totalecreditocompensare = null;
            decimal? totalecreditorichiestorimborso = null;
            // The totals come from the provider using the company Id and AnnoRedditi, not from the
            // datisy object that stampaSY received.
            provider.CalcolaTotaliSY(aziendadastampare.Id, AnnoRedditi, ref totalecreditocompensare, ref totalecreditorichiestorimborso);
            // The two totals share row 34, one in column 16 and the other in column 28, and both
            // use formattavalore with 8.
            qp.AggiuntiTesto(16, 34, formattavalore(totalecreditocompensare, 8));
            qp.AggiuntiTesto(28, 34, formattavalore(totalecreditorichiestorimborso, 8));
            // The page is appended right away, which is why, in a 2018 run, it sits before the SY
            // clone that stampaSY appends afterwards.
            pdf.AggiungiPdf(qp.StreamPdf());
        }
    }
}
