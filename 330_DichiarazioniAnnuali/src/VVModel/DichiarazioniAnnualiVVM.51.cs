using System;
using Libreria.AccessoDati;
using GestioneAnagrafica.Model;
using Main;
using Controlli;
using Libreria;
using GestioneAnagrafica.AccessoDati;
using System.Collections.ObjectModel;
using System.IO;
using Libreria.GestioneTabelle;
using System.Windows;
using DichiarazioniAnnuali.Model;
using Microsoft.VisualBasic;
using Window = System.Windows.Window;
using TextBox = System.Windows.Controls.TextBox;
using ComboBox = System.Windows.Controls.ComboBox;
using System.Numerics;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes one "I" record for each SY section of the firm for the income year. Every record
        /// starts with bridator header, then takes bridator fields, and is flushed only after the last field
        /// is added.
        /// </summary>
        private void FileTelematicoSY2025(Aziende azienda, StreamWriter file770)
        {
            // Sections come back from the provider in bridator own order. Each one is written under bridator
            // own Progressivo, so that number, not the loop order, identifies the record.
            ObservableCollection<Quadrosy> quadri = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy quadro in quadri)
            {
                // The cast to int gives the number used in the header and in every field of this
                // record.
                int progressivo = (int)quadro.Progressivo;
                // Every field call below repeats the same tax code and Progressivo that this
                // header receives.
                intestarigo("I", azienda.CodiceFiscale, progressivo);

                // Rows 2 to 6 follow one pattern. Row 2 reads SY007001 to SY007011, row 3 reads
                // SY008, and so on up to row 6, which reads SY011. In each row, column 1 uses
                // format CF, even columns use VP, and odd columns from 3 use NP.
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 1, "CF", quadro.SY007001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 2, "VP", quadro.SY007002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 3, "NP", quadro.SY007003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 4, "VP", quadro.SY007004);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 5, "NP", quadro.SY007005);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 6, "VP", quadro.SY007006);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 7, "NP", quadro.SY007007);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 8, "VP", quadro.SY007008);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 9, "NP", quadro.SY007009);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 10, "VP", quadro.SY007010);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 2, 11, "NP", quadro.SY007011);

                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 1, "CF", quadro.SY008001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 2, "VP", quadro.SY008002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 3, "NP", quadro.SY008003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 4, "VP", quadro.SY008004);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 5, "NP", quadro.SY008005);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 6, "VP", quadro.SY008006);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 7, "NP", quadro.SY008007);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 8, "VP", quadro.SY008008);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 9, "NP", quadro.SY008009);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 10, "VP", quadro.SY008010);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 3, 11, "NP", quadro.SY008011);

                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 1, "CF", quadro.SY009001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 2, "VP", quadro.SY009002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 3, "NP", quadro.SY009003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 4, "VP", quadro.SY009004);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 5, "NP", quadro.SY009005);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 6, "VP", quadro.SY009006);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 7, "NP", quadro.SY009007);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 8, "VP", quadro.SY009008);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 9, "NP", quadro.SY009009);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 10, "VP", quadro.SY009010);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 4, 11, "NP", quadro.SY009011);

                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 1, "CF", quadro.SY010001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 2, "VP", quadro.SY010002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 3, "NP", quadro.SY010003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 4, "VP", quadro.SY010004);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 5, "NP", quadro.SY010005);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 6, "VP", quadro.SY010006);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 7, "NP", quadro.SY010007);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 8, "VP", quadro.SY010008);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 9, "NP", quadro.SY010009);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 10, "VP", quadro.SY010010);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 5, 11, "NP", quadro.SY010011);

                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 1, "CF", quadro.SY011001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 2, "VP", quadro.SY011002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 3, "NP", quadro.SY011003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 4, "VP", quadro.SY011004);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 5, "NP", quadro.SY011005);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 6, "VP", quadro.SY011006);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 7, "NP", quadro.SY011007);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 8, "VP", quadro.SY011008);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 9, "NP", quadro.SY011009);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 10, "VP", quadro.SY011010);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 6, 11, "NP", quadro.SY011011);

                // Rows 7 to 11 take three columns each from blocks SY002 to SY006, so each row
                // number is the block number plus 5. Columns 1 and 2 use format CF and column 3
                // uses VP.
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 7, 1, "CF", quadro.SY002001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 7, 2, "CF", quadro.SY002002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 7, 3, "VP", quadro.SY002003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 8, 1, "CF", quadro.SY003001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 8, 2, "CF", quadro.SY003002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 8, 3, "VP", quadro.SY003003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 9, 1, "CF", quadro.SY004001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 9, 2, "CF", quadro.SY004002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 9, 3, "VP", quadro.SY004003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 10, 1, "CF", quadro.SY005001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 10, 2, "CF", quadro.SY005002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 10, 3, "VP", quadro.SY005003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 11, 1, "CF", quadro.SY006001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 11, 2, "CF", quadro.SY006002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 11, 3, "VP", quadro.SY006003);

                // Rows 12 to 15 take three columns each from the block with the same number, SY012
                // to SY015, with formats CF, VP and VP.
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 12, 1, "CF", quadro.SY012001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 12, 2, "VP", quadro.SY012002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 12, 3, "VP", quadro.SY012003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 13, 1, "CF", quadro.SY013001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 13, 2, "VP", quadro.SY013002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 13, 3, "VP", quadro.SY013003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 14, 1, "CF", quadro.SY014001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 14, 2, "VP", quadro.SY014002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 14, 3, "VP", quadro.SY014003);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 15, 1, "CF", quadro.SY015001);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 15, 2, "VP", quadro.SY015002);
                infofloppy("SY", azienda.CodiceFiscale, progressivo, 15, 3, "VP", quadro.SY015003);
                // Foreign payees are added only while writing the section whose Progressivo is 1.
                // If no section has that number, they are left out; if two sections are numbered
                // 1, they are written into both records.
                if (progressivo == 1)
                {
                    // progri counts payees written so far, so each payee gets bridator own row starting
                    // at 16. With three payees, the rows are 16, 17 and 18.
                    int progri = 0;
                    // The list is fetched inside the branch, so the provider is called once for
                    // each section numbered 1. An empty list adds no rows.
                    ObservableCollection<Quadrosyesteri> quadrisyesteri = provider.GetQuadriSYEstero(azienda.Id, AnnoRedditi);
                    foreach (Quadrosyesteri quadrosy in quadrisyesteri)
                    {
                        // Each payee fills columns 1 to 15 of one row from its SY016001 to
                        // SY016015 fields, whatever its position in the list; only the row number
                        // changes from one payee to the next.
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 1, "AN", quadrosy.SY016001);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 2, "AN", quadrosy.SY016002);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 3, "AN", quadrosy.SY016003);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 4, "DT", quadrosy.SY016004);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 5, "AN", quadrosy.SY016005);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 6, "AN", quadrosy.SY016006);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 7, "AN", quadrosy.SY016007);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 8, "N3", quadrosy.SY016008);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 9, "AN", quadrosy.SY016009);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 10, "VP", quadrosy.SY016010);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 11, "VP", quadrosy.SY016011);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 12, "VP", quadrosy.SY016012);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 13, "VP", quadrosy.SY016013);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 14, "VP", quadrosy.SY016014);
                        infofloppy("SY", azienda.CodiceFiscale, progressivo, 16 + progri, 15, "VP", quadrosy.SY016015);
                        // Incremented after the row is complete, so the first payee gets row 16.
                        // progri is declared inside the branch, so it starts from 0 again for each
                        // section numbered 1.
                        progri += 1;
                    }
                }

                // One write per section, after all bridator rows. The foreign rows therefore end up
                // inside record 1, not in a record of their own.
                scrivirecord(file770, recorddati);
            }
        }

        /// <summary>
        /// Writes one J record per SY section of the firm for the income year, each carrying two
        /// provider totals in row 10. The number of records follows the number of SY sections, so a
        /// firm with no SY section gets no J record.
        /// </summary>
        private void FileTelematicoSS2025(Aziende azienda, StreamWriter file770)
        {
            // Same provider query as the SY writer. Only the Progressivo of each section is used;
            // no other field of quadro reaches the record.
            ObservableCollection<Quadrosy> quadri = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy quadro in quadri)
            {
                int progressivo = (int)quadro.Progressivo;
                intestarigo("J", azienda.CodiceFiscale, progressivo);
                // Both totals start null and are filled by the provider through ref. If the
                // provider leaves one null, infofloppy receives that null.
                Decimal? totass = null;
                Decimal? totcong = null;
                // Called on every pass with the same firm and annoredditi, which is the field
                // rather than the AnnoRedditi property used for the query above. The section being
                // written is not passed.
                provider.CalcolaTotaliSY(azienda.Id, annoredditi, ref totass, ref totcong);

                // Row 10 takes totass in column 1 and totcong in column 2, both with format VP.
                infofloppy("SS", azienda.CodiceFiscale, progressivo, 10, 1, "VP", totass);
                infofloppy("SS", azienda.CodiceFiscale, progressivo, 10, 2, "VP", totcong);

                // One write per section, after both fields, ends the J record that intestarigo
                // began.
                scrivirecord(file770, recorddati);
            }
        }

    }
}
