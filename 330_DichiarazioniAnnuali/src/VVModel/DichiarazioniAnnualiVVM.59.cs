/*
 * Lays out the SV and ST/ST2 sections onto PDF templates and appends the finished pages to a
 * shared MergePdf. Both methods first split their input rows into pages of 12 and fill the last
 * partial page with empty row objects. For each page they clone a template named by section plus
 * AnnoModello, write the header (company fiscal code, 1-based page number, optionally the
 * GetCodiceFiscaleEstinto value for idestinto) and the 12 rows at fixed column/line coordinates.
 * Each page's stream is then appended in order. stampaST also pads whichever list has fewer pages,
 * so every ST page is followed by an ST2 page with the same number.
 */
using Controlli;
using ControlliTelematici;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.View;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPaghe;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.Linq;
namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM: ZENRELORModel
    {
        /// <summary>
        /// Appends one SV page to pdf for every 12 rows of datisv; a null or empty list appends
        /// nothing. The caller's collection is only read by index, never changed.
        /// </summary>
        private void stampaSV(MergePdf pdf,Aziende aziendadastampare,ObservableCollection<Quadrosv> datisv,int? idestinto)
        {
            if (datisv == null || datisv.Count == 0) return;
            // Each array in cacheP is one output page; pag is the page being filled and cachep is
            // its next free slot, from 0 to 11.
            ObservableCollection<Quadrosv[]> cacheP = new ObservableCollection<Quadrosv[]>();
            int cachep = 0;Quadrosv[] pag = new Quadrosv[12];
            for(int i=0;i<datisv.Count;i++)
            {
                pag[cachep]=datisv[i];
                // Filling slot 11 completes a page, so it is stored and a fresh array started.
                // With 14 rows, rows 0-11 form page 1 and rows 12-13 land in slots 0-1 of page 2,
                // leaving cachep at 2.
                if (cachep == 11) 
                {
                    cacheP.Add(pag);pag = new Quadrosv[12];cachep = 0;
                }
                else 
                cachep++;
            }
            // A partial last page is stored only when the count is not a multiple of 12. With
            // exactly 12 or 24 rows, the fresh empty array from the last flush is never stored.
            if(datisv.Count%12!=0)
                cacheP.Add(pag);
            // Padding runs after the Add but still reaches the stored page, because cacheP holds
            // the same array reference. In the 14-row example, slots 2-11 get empty Quadrosv
            // objects, so the row loops below never read null. When the count is a multiple of 12,
            // only the unstored array is filled.
            while (cachep < 12)
            {
                pag[cachep] = new Quadrosv();cachep++;
            }
            for(int pf=0;pf < cacheP.Count;pf++)
            {
                // The first row has bridator own fixed positions (lines 16 and 19), unlike the rows
                // computed in the loop below.
                Quadrosv primoquadro = cacheP[pf][0];
                // A new template clone for each page, selected by AnnoModello, so each page starts
                // from the blank form before its header and rows are written.
                ClonePdf pdfsv = new ClonePdf("QUADROSV"+AnnoModello.ToString());
                pdfsv.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale,16));
                // The page number is pf+1, so it is 1-based, and it goes through scrivalternato
                // with width 2 like the fiscal code uses width 16.
                pdfsv.AggiuntiTesto(57, 10, scrivalternato((pf+1).ToString(),2));
                // The field at (42,13) is written only when idestinto has a value; otherwise that
                // area of the template stays as it is.
                if (idestinto != null)
                    pdfsv.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
                // Month and year are formatted with width 2 and amounts with width 8. Flags and
                // the date use the one-argument formattavalore, while Note and CodiceTributo are
                // written as raw strings.
                pdfsv.AggiuntiTesto(18, 16, formattavalore(primoquadro.MeseRiferimento ,2));
                pdfsv.AggiuntiTesto(22, 16, formattavalore(primoquadro.AnnoRiferimento, 2));
                pdfsv.AggiuntiTesto(27, 16, formattavalore(primoquadro.TrattenuteEffettutate, 8));
                pdfsv.AggiuntiTesto(36, 16, formattavalore(primoquadro.ImportiScomputo, 8));
                pdfsv.AggiuntiTesto(45, 16, formattavalore(primoquadro.VersamentiEccesso, 8));
                pdfsv.AggiuntiTesto(54, 16, formattavalore(primoquadro.CreditiScomputo, 8));
                pdfsv.AggiuntiTesto(63, 16, formattavalore(primoquadro.ImportoVersato, 8));
                pdfsv.AggiuntiTesto(17, 19, formattavalore(primoquadro.Interessi, 8));
                pdfsv.AggiuntiTesto(30, 19, formattavalore(primoquadro.swRavvedimento));
                pdfsv.AggiuntiTesto(37, 19, primoquadro.Note );
                pdfsv.AggiuntiTesto(50, 19, primoquadro.CodiceTributo );
                pdfsv.AggiuntiTesto(57, 19, formattavalore(primoquadro.swTesoreria));
                pdfsv.AggiuntiTesto(62, 19, formattavalore(primoquadro.DataVersamento));

                int cursore;
                // Rows 1 to 11 of the current page; row 0 was placed above at its own lines.
                for (int i = 1; i <12 ; i++)
                {
                    primoquadro=cacheP[pf][i];
                    // Each row takes two text lines, cursore and cursore+2, spaced 4 apart. Row 1
                    // starts at 21 and row 11 at 61, with bridator second line at 63.
                    cursore = 20 + (i*4)-3;
                    pdfsv.AggiuntiTesto(18, cursore, formattavalore(primoquadro.MeseRiferimento,2));
                    pdfsv.AggiuntiTesto(22, cursore, formattavalore(primoquadro.AnnoRiferimento,2));
                    pdfsv.AggiuntiTesto(27, cursore, formattavalore(primoquadro.TrattenuteEffettutate, 8));
                    pdfsv.AggiuntiTesto(36, cursore, formattavalore(primoquadro.ImportiScomputo, 8));
                    pdfsv.AggiuntiTesto(45, cursore, formattavalore(primoquadro.VersamentiEccesso, 8));
                    pdfsv.AggiuntiTesto(54, cursore, formattavalore(primoquadro.CreditiScomputo, 8));
                    pdfsv.AggiuntiTesto(63, cursore, formattavalore(primoquadro.ImportoVersato, 8));
                    pdfsv.AggiuntiTesto(17, cursore+2, formattavalore(primoquadro.Interessi, 8));
                    pdfsv.AggiuntiTesto(30, cursore+2, formattavalore(primoquadro.swRavvedimento));
                    pdfsv.AggiuntiTesto(37, cursore+2, primoquadro.Note);
                    pdfsv.AggiuntiTesto(50, cursore+2, primoquadro.CodiceTributo);
                    pdfsv.AggiuntiTesto(57, cursore+2, formattavalore(primoquadro.swTesoreria));
                    pdfsv.AggiuntiTesto(62, cursore+2, formattavalore(primoquadro.DataVersamento));
                }
                // The page is appended only after all 12 rows are written, so pages reach the
                // merged document in page order.
                pdf.AggiungiPdf(pdfsv.StreamPdf());
            }
            return;
        }




        /// <summary>
        /// Prints ST pages, each followed by bridator ST2 continuation page with the same page number.
        /// Either list may be null or empty; nothing is printed only when both are.
        /// </summary>
        private void stampaST(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrost> datist,
            ObservableCollection<Quadrost2> datist2, int? idestinto)
        {
            // A null list is swapped for an empty one so both can go through the same paging code.
            // The method returns early only when both lists are null or both end up empty.
            if (datist == null && datist2 == null) return;
            if (datist == null && datist2 != null) datist = new ObservableCollection<Quadrost>();
            if (datist != null && datist2 == null) datist2 = new ObservableCollection<Quadrost2>();
            if (datist.Count == 0 && datist2.Count == 0) return;
            ClonePdf pdfst = new ClonePdf("QUADROST"+AnnoModello.ToString());
            ClonePdf pdfst2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
            ObservableCollection<Quadrost[]> cachest = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> cachest2 = new ObservableCollection<Quadrost2[]>();
            int cachep = 0;
            int cachep2 = 0;
            Quadrost[] pag = new Quadrost[12];
            Quadrost2[] pag2;
            // ST rows are paged exactly as in stampaSV: 12 per array, with a partial last page
            // stored and then padded with empty Quadrost objects through the shared reference.
            for (int i = 0; i < datist.Count; i++)
            {
                pag[cachep] = datist[i];
                if (cachep == 11)
                {
                    cachest.Add(pag);
                    pag = new Quadrost[12];
                    cachep = 0;
                }
                else  cachep++;
            }
            if (datist.Count % 12 != 0)
                cachest.Add(pag);
            while (cachep < 12)
            {
                pag[cachep] = new Quadrost();cachep++;
            }
            cachep2 = 0;
            pag2 = new Quadrost2[12];
            // ST2 rows are paged the same way, with their own counter and array, so the two page
            // counts can differ here.
            for (int i = 0; i < datist2.Count; i++)
            {
                pag2[cachep2] = datist2[i];
                if (cachep2 == 11) 
                {
                    cachest2.Add(pag2);pag2 = new Quadrost2[12];cachep2 = 0;
                }
                else
                cachep2++;
            }
            if (datist2.Count % 12 != 0)
                cachest2.Add(pag2);
            while (cachep2 < 12)
            {
                pag2[cachep2] = new Quadrost2();cachep2++;
            }
            // Page counts are made equal so that cachest2[i] exists for every ST page i in the
            // print loop; the shorter side gets whole pages of empty rows. Example: 13 ST rows and
            // 3 ST2 rows give 2 ST pages and 1 ST2 page. One blank ST2 page is added, and the
            // output becomes ST 1, ST2 1, ST 2, ST2 2.
            while (cachest.Count > cachest2.Count)
            {
                Int32 giro = cachest2.Count+1;
                pag2=new Quadrost2[12];
                cachest2.Add(pag2);
                for (int i = 0; i < 12; i++)
                {
                    pag2[i]=new Quadrost2();
                }
            }
            // The reverse case. With ST2 rows but no ST rows, cachest starts empty because 0 % 12
            // is 0, so it receives one blank ST page for each ST2 page.
            while (cachest2.Count > cachest.Count)
            {
                Int32 giro = cachest.Count + 1;
                pag= new Quadrost[12];
                cachest.Add(pag);
                for (int i = 0; i < 12; i++)
                {
                    pag[i] = new Quadrost();
                }
            }

            // Each ST page is added to the output before bridator ST2 page, so the merged document
            // alternates ST and ST2.
            for (int i = 0; i < cachest.Count; i++)
            {
                Quadrost primoquadro = cachest[i][0];
                pdfst = new ClonePdf("QUADROST" + AnnoModello.ToString());
                pdfst2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
                pdfst.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // The same i+1 number is written on the matching ST2 page below, which ties each
                // pair together.
                pdfst.AggiuntiTesto(57, 10, scrivalternato((i+1).ToString(), 2));
                if (idestinto != null)
                    pdfst.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
                pdfst.AggiuntiTesto(18, 16, formattavalore(primoquadro.MeseRiferimento ,2));
                pdfst.AggiuntiTesto(22, 16, formattavalore(primoquadro.AnnoRiferimento, 2));
                pdfst.AggiuntiTesto(27, 16, formattavalore(primoquadro.RitenuteOperate, 8));
                pdfst.AggiuntiTesto(36, 16, formattavalore(primoquadro.CreditiRecuperati, 8));
                pdfst.AggiuntiTesto(45, 16, formattavalore(primoquadro.ImportiScomputo,8));
                pdfst.AggiuntiTesto(54, 16, formattavalore(primoquadro.VersamentiInEccesso,8));
                pdfst.AggiuntiTesto(63, 16, formattavalore(primoquadro.CreditiUtilizzati,8));
                pdfst.AggiuntiTesto(17, 19, formattavalore(primoquadro.ImportoVersato,8));
                pdfst.AggiuntiTesto(27, 19, formattavalore(primoquadro.Interessi,8));
                pdfst.AggiuntiTesto(37, 19, formattavalore(primoquadro.swRavvedimento));
                pdfst.AggiuntiTesto(42, 19, primoquadro.Note);
                pdfst.AggiuntiTesto(52, 19, primoquadro.CodiceTributo );
                pdfst.AggiuntiTesto(58, 19, formattavalore(primoquadro.swTesoreria));
                pdfst.AggiuntiTesto(62, 19,formattavalore(primoquadro.DataVersamento ));

                int cursore;
                for (int j = 1; j < 12; j++)
                {
                    primoquadro = cachest[i][j];
                    cursore = 20 + (j * 4)-3;
                    pdfst.AggiuntiTesto(18,cursore, formattavalore(primoquadro.MeseRiferimento,2));
                    pdfst.AggiuntiTesto(22, cursore, formattavalore(primoquadro.AnnoRiferimento,2));
                    pdfst.AggiuntiTesto(27, cursore, formattavalore(primoquadro.RitenuteOperate,8));
                    pdfst.AggiuntiTesto(36, cursore, formattavalore(primoquadro.CreditiRecuperati,8));
                    pdfst.AggiuntiTesto(45, cursore, formattavalore(primoquadro.ImportiScomputo,8));
                    pdfst.AggiuntiTesto(54, cursore, formattavalore(primoquadro.VersamentiInEccesso,8));
                    pdfst.AggiuntiTesto(63, cursore, formattavalore(primoquadro.CreditiUtilizzati,8));
                    pdfst.AggiuntiTesto(17, cursore+2, formattavalore(primoquadro.ImportoVersato,8));
                    pdfst.AggiuntiTesto(27, cursore+2, formattavalore(primoquadro.Interessi,8));
                    pdfst.AggiuntiTesto(37, cursore+2, formattavalore(primoquadro.swRavvedimento));
                    pdfst.AggiuntiTesto(42, cursore+2, primoquadro.Note);
                    pdfst.AggiuntiTesto(52, cursore+2, primoquadro.CodiceTributo);
                    pdfst.AggiuntiTesto(58, cursore+2, formattavalore(primoquadro.swTesoreria));
                    pdfst.AggiuntiTesto(62, cursore+2, formattavalore(primoquadro.DataVersamento));
                }
                pdf.AggiungiPdf(pdfst.StreamPdf());

                // The ST2 page for pair i uses the same index, which exists because the page
                // counts were made equal above.
                Quadrost2 primoquadro2 = cachest2[i][0];
                pdfst2 = new ClonePdf("QUADROST2"+ AnnoModello.ToString());
                // Unlike the ST header, the fiscal code is written as the raw string rather than
                // through scrivalternato, and no idestinto value is placed on ST2.
                pdfst2.AggiuntiTesto(16, 3,aziendadastampare.CodiceFiscale);
                pdfst2.AggiuntiTesto(68, 3,scrivalternato((i + 1).ToString(), 2));
                pdfst2.AggiuntiTesto(18, 7, formattavalore(primoquadro2.MeseRiferimento,2));
                pdfst2.AggiuntiTesto(22, 7, formattavalore(primoquadro2.AnnoRiferimento,2));
                pdfst2.AggiuntiTesto(27,7, formattavalore(primoquadro2.TrattenuteEffettutate,8));
                pdfst2.AggiuntiTesto(36, 7, formattavalore(primoquadro2.ImportiScomputo,8));
                pdfst2.AggiuntiTesto(45, 7, formattavalore(primoquadro2.VersamentiEccesso,8));
                pdfst2.AggiuntiTesto(54, 7, formattavalore(primoquadro2.CreditiScomputo,8));
                pdfst2.AggiuntiTesto(63, 7, formattavalore(primoquadro2.ImportoVersato,8));
                pdfst2.AggiuntiTesto(17, 10, formattavalore(primoquadro2.Interessi,8));
                pdfst2.AggiuntiTesto(28, 10, formattavalore(primoquadro2.swRavvedimento));
                pdfst2.AggiuntiTesto(33, 10, primoquadro2.Note);
                pdfst2.AggiuntiTesto(44, 10, primoquadro2.CodiceTributo);
                pdfst2.AggiuntiTesto(53, 10, formattavalore(primoquadro2.swTesoreria));
                // CodiceRegione is the column ST2 has beyond the SV field set. On the second line,
                // ST2 uses its own x positions for Note, CodiceTributo and swTesoreria.
                pdfst2.AggiuntiTesto(56, 10, primoquadro2.CodiceRegione);
                pdfst2.AggiuntiTesto(62, 10, formattavalore(primoquadro2.DataVersamento));

                for (int j = 1; j < 12; j++)
                {
                        primoquadro2 = cachest2[i][j];
                    cursore = 11 + (j * 4)-3;
                    pdfst2.AggiuntiTesto(18, cursore, formattavalore(primoquadro2.MeseRiferimento,2));
                    pdfst2.AggiuntiTesto(22, cursore, formattavalore(primoquadro2.AnnoRiferimento,2));
                    pdfst2.AggiuntiTesto(27, cursore, formattavalore(primoquadro2.TrattenuteEffettutate,8));
                    pdfst2.AggiuntiTesto(36, cursore, formattavalore(primoquadro2.ImportiScomputo,8));
                    pdfst2.AggiuntiTesto(45, cursore, formattavalore(primoquadro2.VersamentiEccesso,8));
                    pdfst2.AggiuntiTesto(54, cursore, formattavalore(primoquadro2.CreditiScomputo,8));
                    pdfst2.AggiuntiTesto(63, cursore, formattavalore(primoquadro2.ImportoVersato,8));
                    pdfst2.AggiuntiTesto(17, cursore+2, formattavalore(primoquadro2.Interessi,8));
                    pdfst2.AggiuntiTesto(28, cursore+2, formattavalore(primoquadro2.swRavvedimento));
                    // The order of these calls does not matter, because each field is placed by
                    // bridator own coordinates.
                    pdfst2.AggiuntiTesto(44, cursore+2, primoquadro2.CodiceTributo);
                    pdfst2.AggiuntiTesto(33, cursore+2, primoquadro2.Note);
                    pdfst2.AggiuntiTesto(56, cursore+2, primoquadro2.CodiceRegione);
                    pdfst2.AggiuntiTesto(53, cursore+2, formattavalore(primoquadro2.swTesoreria));
                    pdfst2.AggiuntiTesto(62, cursore+2, formattavalore(primoquadro2.DataVersamento));
                }
                // The ST2 page is appended right after its ST page, which keeps each numbered pair
                // adjacent in the merged output.
                pdf.AggiungiPdf(pdfst2.StreamPdf());
                }
            return;
        }



    }
}
