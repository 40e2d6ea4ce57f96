/*
 * Fills fixed PDF templates for the annual declaration. Each routine opens a ClonePdf by a
 * template name made of a prefix and a year, then writes values at two numeric coordinates with
 * AggiuntiTesto. StampaCULA2017 returns one sheet for a single detail record and leaves it to the
 * caller to use. The ST, SV and SX routines stream their sheets straight into the MergePdf passed
 * in. The ST and SV routines split their row lists into pages of twelve and fill short pages with
 * new blank records, so no slot read by the printing loops is left unset. The ST, SV and SX
 * template names use the class's AnnoModello, while StampaCULA2017 takes the year as a parameter.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region INTERNA
        /// <summary>
        /// Builds one CULA sheet for a single detail record. The template variant is picked by
        /// swsintetica and the year: annomod 2017 with swsintetica true opens "CULASINTETICA2017",
        /// and with false it opens "CULAORDINARIA2017". The upper block, from the fiscal code
        /// through RitenuteRimborsate, is written at the same positions in both variants; only the
        /// lower block differs.
        /// </summary>
        ClonePdf StampaCULA2017(int annomod, PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)
        {
            string nome = "CULA" + (swsintetica ? "SINTETICA" : "ORDINARIA") + annomod.ToString();

            // Text is placed by two numeric coordinates: fields in one column share the first
            // value (for example 41 and 58), and fields on one line share the second (for example
            // 13).
            ClonePdf pdfcula = new ClonePdf(nome);

            // Only the fiscal code comes from anagraficipercipiente; every other field on this
            // sheet is read from dettagliola.
            pdfcula.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
            pdfcula.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());
            pdfcula.AggiuntiTesto(17, 10, dettagliola.Causale);
            // formattavalore gets a different number per field: 4 for Anno, 1 for Codice and 10
            // for the amounts. The switches such as swAnticipazione use the one-argument form, so
            // if a field moves between these groups, check its argument too.
            pdfcula.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
            pdfcula.AggiuntiTesto(28, 13, formattavalore(dettagliola.swAnticipazione));
            pdfcula.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
            pdfcula.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
            pdfcula.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
            pdfcula.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
            pdfcula.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
            pdfcula.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
            pdfcula.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
            pdfcula.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
            pdfcula.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
            pdfcula.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
            pdfcula.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
            pdfcula.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
            pdfcula.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
            pdfcula.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
            pdfcula.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
            pdfcula.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
            pdfcula.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
            pdfcula.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));
            // Both variants write the Ente, contribution, Debitore, Esproprio and Interessi
            // fields. The ordinary variant also inserts SommePreFallimento, SommeCuratore, the
            // ...Altro fields and CodiceFiscale1 to CodiceFiscale3 between them.
            if (swsintetica)
            {
                // In this variant CodiceFiscaleEnte starts at 24; in the ordinary variant it
                // starts at 21. The rest of the Ente line uses the same positions in both.
                pdfcula.AggiuntiTesto(24, 31, dettagliola.CodiceFiscaleEnte);
                pdfcula.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
                pdfcula.AggiuntiTesto(24, 34, dettagliola.Ente);
                pdfcula.AggiuntiTesto(43, 34, dettagliola.CodiceAzienda);
                pdfcula.AggiuntiTesto(61, 34, dettagliola.Categoria);
                pdfcula.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                pdfcula.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                pdfcula.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
                pdfcula.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
                pdfcula.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
                pdfcula.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
                pdfcula.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
                pdfcula.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
                pdfcula.AggiuntiTesto(53, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
                pdfcula.AggiuntiTesto(69, 44, formattavalore(dettagliola.swNonOperateDebitore1));
                pdfcula.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
                pdfcula.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
                pdfcula.AggiuntiTesto(53, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
                pdfcula.AggiuntiTesto(69, 46, formattavalore(dettagliola.swNonOperateDebitore2));
                pdfcula.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
                pdfcula.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
                pdfcula.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
                pdfcula.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));
                pdfcula.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
                pdfcula.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
                pdfcula.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
                pdfcula.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
            }
            else
            {
                pdfcula.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
                pdfcula.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
                pdfcula.AggiuntiTesto(24, 34, dettagliola.Ente);
                pdfcula.AggiuntiTesto(43, 34, dettagliola.CodiceAzienda);
                pdfcula.AggiuntiTesto(61, 34, dettagliola.Categoria);
                pdfcula.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                pdfcula.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                pdfcula.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
                pdfcula.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
                pdfcula.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
                pdfcula.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
                pdfcula.AggiuntiTesto(23, 43, formattavalore(dettagliola.SommePreFallimento, 10));
                pdfcula.AggiuntiTesto(41, 43, formattavalore(dettagliola.SommeCuratore, 10));
                pdfcula.AggiuntiTesto(41, 45, dettagliola.CodiceFiscaleAltro);
                pdfcula.AggiuntiTesto(58, 45, formattavalore(dettagliola.ImponibileAltro, 10));
                pdfcula.AggiuntiTesto(23, 47, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
                pdfcula.AggiuntiTesto(41, 47, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
                pdfcula.AggiuntiTesto(58, 47, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
                pdfcula.AggiuntiTesto(23, 49, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
                pdfcula.AggiuntiTesto(41, 49, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
                pdfcula.AggiuntiTesto(58, 49, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
                pdfcula.AggiuntiTesto(23, 51, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
                pdfcula.AggiuntiTesto(41, 51, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
                pdfcula.AggiuntiTesto(58, 51, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));
                pdfcula.AggiuntiTesto(22, 54, dettagliola.CodiceFiscale1);
                pdfcula.AggiuntiTesto(39, 54, dettagliola.CodiceFiscale2);
                pdfcula.AggiuntiTesto(58, 54, dettagliola.CodiceFiscale3);
                // These Debitore, Esproprio and Interessi fields use the same horizontal positions
                // as in the sintetica branch but sit 14 lines lower: 44 becomes 58, 46 becomes 60,
                // 50 becomes 64 and 53 becomes 67.
                pdfcula.AggiuntiTesto(18, 58, dettagliola.CodiceFiscaleDebitore1);
                pdfcula.AggiuntiTesto(35, 58, formattavalore(dettagliola.SommeDebitore1, 10));
                pdfcula.AggiuntiTesto(53, 58, formattavalore(dettagliola.RitenuteDebitore1, 10));
                pdfcula.AggiuntiTesto(69, 58, formattavalore(dettagliola.swNonOperateDebitore1));
                pdfcula.AggiuntiTesto(18, 60, dettagliola.CodiceFiscaleDebitore2);
                pdfcula.AggiuntiTesto(35, 60, formattavalore(dettagliola.SommeDebitore2, 10));
                pdfcula.AggiuntiTesto(53, 60, formattavalore(dettagliola.RitenuteDebitore2, 10));
                pdfcula.AggiuntiTesto(69, 60, formattavalore(dettagliola.swNonOperateDebitore2));
                pdfcula.AggiuntiTesto(19, 64, formattavalore(dettagliola.EsproprioSomme1, 10));
                pdfcula.AggiuntiTesto(31, 64, formattavalore(dettagliola.EsproprioRitenute1, 10));
                pdfcula.AggiuntiTesto(49, 64, formattavalore(dettagliola.InteressiSomme1, 10));
                pdfcula.AggiuntiTesto(61, 64, formattavalore(dettagliola.InteressiRitenute1, 10));
                pdfcula.AggiuntiTesto(19, 67, formattavalore(dettagliola.EsproprioSomme2, 10));
                pdfcula.AggiuntiTesto(31, 67, formattavalore(dettagliola.EsproprioRitenute2, 10));
                pdfcula.AggiuntiTesto(49, 67, formattavalore(dettagliola.InteressiSomme2, 10));
                pdfcula.AggiuntiTesto(61, 67, formattavalore(dettagliola.InteressiRitenute2, 10));
            }
            // Nothing is streamed here. The record only reaches the output if the caller adds the
            // returned ClonePdf to it.
            return pdfcula;
        }
        /// <summary>
        /// Prints the ST pages, each paired with a QUADROST2 page. Page u of the ST list is
        /// followed by page u of the ST2 list in the merged output, and both show the same page
        /// number u+1. A null list counts as empty, and nothing is printed when both lists are
        /// empty.
        /// </summary>
        void stampaST2017(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrost> datist, ObservableCollection<Quadrost2> datist2, int? idestinto)
        {
            if (datist == null && datist2 == null)
                return;
            // A single null list is replaced by an empty one so the paging code below can read
            // Count on both. The case where both are null has already returned above.
            if (datist == null && datist2 != null)
                datist = new ObservableCollection<Quadrost>();
            if (datist != null && datist2 == null)
                datist2 = new ObservableCollection<Quadrost2>();
            // If only one list is empty, it still gets one page of blank rows, so it can pair with
            // the other list's pages.
            if (datist.Count == 0 && datist2.Count == 0)
                return;
            // Both sheets are replaced inside the page loop before anything is written to them, so
            // only the per-page instances reach the output.
            ClonePdf pdfcula = new ClonePdf("QUADROST" + AnnoModello.ToString());
            ClonePdf pdfculb = new ClonePdf("QUADROST2" + AnnoModello.ToString());
            // Each container holds one 12-record array per printed page. Both containers are
            // brought to the same length further down, so index u is valid in both.
            ObservableCollection<Quadrost[]> rigaricontainer = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> rigaricontainer2 = new ObservableCollection<Quadrost2[]>();
            // ricordare is the next free slot in the current array, from 0 to 11. It is reset
            // before the ST2 pass reuses it.
            int ricordare = 0;
            Quadrost[] tempkwadtosv = new Quadrost[12];
            // Splits the rows into groups of 12, one group per page; a group is stored once bridator
            // twelfth slot (index 11) is filled, and a new array is started for the next rows.
            for (int i = 0; i < datist.Count; i++)
            {
                tempkwadtosv[ricordare] = datist[i];
                if (ricordare == 11)
                {
                    rigaricontainer.Add(tempkwadtosv);
                    tempkwadtosv = new Quadrost[12];
                    ricordare = 0;
                }
                else
                    ricordare++;
            }
            // The last array is added whatever its state. With 14 records, the second array holds
            // slots 0 and 1 and ricordare is 2. With 12 records, the loop has just stored a full
            // array, so an array with no records becomes a second page. With 0 records there is
            // one page of blanks.
            rigaricontainer.Add(tempkwadtosv);
            // Padding runs after the Add, and it still works because the container holds a
            // reference to this same array. The loop fills slots from ricordare to 11 with new
            // records; with 14 records read, that is slots 2 to 11.
            while (ricordare < 12)
            {
                tempkwadtosv[ricordare] = new Quadrost();
                ricordare++;
            }
            // ST2 records use the same grouping and padding, so the same counts apply: 13 records
            // make two pages and 24 make three.
            ricordare = 0;
            Quadrost2[] tempkwadtosv2 = new Quadrost2[12];
            for (int i = 0; i < datist2.Count; i++)
            {
                tempkwadtosv2[ricordare] = datist2[i];
                if (ricordare == 11)
                {
                    rigaricontainer2.Add(tempkwadtosv2);
                    tempkwadtosv2 = new Quadrost2[12];
                    ricordare = 0;
                }
                else
                    ricordare++;
            }
            rigaricontainer2.Add(tempkwadtosv2);
            while (ricordare < 12)
            {
                tempkwadtosv2[ricordare] = new Quadrost2();
                ricordare++;
            }
            // The shorter container gets extra pages of twelve blank records until both lengths
            // match. For example, 30 ST rows (3 pages) and 5 ST2 rows (1 page) add two blank ST2
            // pages, so every ST page has an ST2 partner.
            while (rigaricontainer.Count > rigaricontainer2.Count)
            {
                tempkwadtosv2 = new Quadrost2[12];
                rigaricontainer2.Add(tempkwadtosv2);
                for (int e = 0; e < 12; e++)
                {
                    tempkwadtosv2[e] = new Quadrost2();
                }
            }
            // At most one of these two loops adds pages, because the first one leaves the counts
            // equal or the ST2 side already longer.
            while (rigaricontainer2.Count > rigaricontainer.Count)
            {
                tempkwadtosv = new Quadrost[12];
                rigaricontainer.Add(tempkwadtosv);
                for (int e = 0; e < 12; e++)
                {
                    tempkwadtosv[e] = new Quadrost();
                }
            }
            // Each pass writes one ST sheet and then one ST2 sheet into pdf, so the output
            // alternates ST and ST2 for each page number.
            for (int u = 0; u < rigaricontainer.Count; u++)
            {

                //piva
                Quadrost kwad = rigaricontainer[u][0];
                // A fresh template per page keeps text from earlier pages off this one.
                pdfcula = new ClonePdf("QUADROST" + AnnoModello.ToString());
                pdfculb = new ClonePdf("QUADROST2" + AnnoModello.ToString());
                // The company fiscal code goes through scrivalternato with 16, and the page number
                // u+1 goes through it with 2; the third page passes "3".
                pdfcula.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                pdfcula.AggiuntiTesto(57, 10, scrivalternato((u + 1).ToString(), 2));
                // The value from provider.GetCodiceFiscaleEstinto is fetched once per page and
                // written only on the ST sheet, never on the ST2 sheet.
                if (idestinto != null)
                    pdfcula.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
                // Slot 0 is written outside the loop because its two lines are 16 and 19. The loop
                // formula would place it at 17 and 19.
                pdfcula.AggiuntiTesto(18, 16, formattavalore(kwad.MeseRiferimento, 2));
                pdfcula.AggiuntiTesto(22, 16, formattavalore(kwad.AnnoRiferimento, 2));
                pdfcula.AggiuntiTesto(27, 16, formattavalore(kwad.RitenuteOperate, 8));
                pdfcula.AggiuntiTesto(38, 16, formattavalore(kwad.CreditiUtilizzati, 8));
                pdfcula.AggiuntiTesto(49, 16, formattavalore(kwad.ImportoVersato, 8));
                pdfcula.AggiuntiTesto(18, 19, formattavalore(kwad.Interessi, 8));
                pdfcula.AggiuntiTesto(28, 19, formattavalore(kwad.swRavvedimento));
                pdfcula.AggiuntiTesto(32, 19, kwad.Note);
                pdfcula.AggiuntiTesto(43, 19, kwad.CodiceTributo);
                pdfcula.AggiuntiTesto(49, 19, formattavalore(kwad.DataVersamento));
                //Riga 1
                for (int i = 1; i < 12; i++)
                {
                    kwad = rigaricontainer[u][i];
                    int linea = 20 + (i * 4) - 3;
                    pdfcula.AggiuntiTesto(18, linea, formattavalore(kwad.MeseRiferimento, 2));
                    pdfcula.AggiuntiTesto(22, linea, formattavalore(kwad.AnnoRiferimento, 2));
                    pdfcula.AggiuntiTesto(27, linea, formattavalore(kwad.RitenuteOperate, 8));
                    pdfcula.AggiuntiTesto(38, linea, formattavalore(kwad.CreditiUtilizzati, 8));
                    pdfcula.AggiuntiTesto(49, linea, formattavalore(kwad.ImportoVersato, 8));
                    pdfcula.AggiuntiTesto(18, linea + 2, formattavalore(kwad.Interessi, 8));
                    pdfcula.AggiuntiTesto(28, linea + 2, formattavalore(kwad.swRavvedimento));
                    pdfcula.AggiuntiTesto(32, linea + 2, kwad.Note);
                    pdfcula.AggiuntiTesto(43, linea + 2, kwad.CodiceTributo);
                    pdfcula.AggiuntiTesto(49, linea + 2, formattavalore(kwad.DataVersamento));
                }
                // The finished ST sheet is streamed into the merge before the matching ST2 sheet
                // is built.
                pdf.AggiungiPdf(pdfcula.StreamPdf());


                // rigaricontainer2[u] exists because the padding loops above made both containers
                // the same length.
                Quadrost2 kwad2 = rigaricontainer2[u][0];
                pdfculb = new ClonePdf("QUADROST2" + AnnoModello.ToString());
                // Unlike the ST sheet, the ST2 header writes the company fiscal code without
                // scrivalternato and puts the page number on the same line, at 68.
                pdfculb.AggiuntiTesto(16, 3,aziendadastampare.CodiceFiscale);
                pdfculb.AggiuntiTesto(68, 3, scrivalternato((u + 1).ToString(), 2));
                pdfculb.AggiuntiTesto(18, 7, formattavalore(kwad2.MeseRiferimento, 2));
                pdfculb.AggiuntiTesto(22, 7, formattavalore(kwad2.AnnoRiferimento, 2));
                pdfculb.AggiuntiTesto(27, 7, formattavalore(kwad2.TrattenuteEffettutate, 8));
                pdfculb.AggiuntiTesto(38, 7, formattavalore(kwad2.CreditiScomputo, 8));
                pdfculb.AggiuntiTesto(49, 7, formattavalore(kwad2.ImportoVersato, 8));
                pdfculb.AggiuntiTesto(18, 10, formattavalore(kwad2.Interessi, 8));
                pdfculb.AggiuntiTesto(28, 10, formattavalore(kwad2.swRavvedimento));
                pdfculb.AggiuntiTesto(32, 10, kwad2.Note);
                pdfculb.AggiuntiTesto(43, 10, kwad2.CodiceTributo);
                pdfculb.AggiuntiTesto(50, 10, kwad2.CodiceRegione);
                pdfculb.AggiuntiTesto(55, 10, formattavalore(kwad2.DataVersamento));
                for (int i = 1; i < 12; i++)
                {
                    kwad2 = rigaricontainer2[u][i];
                    int linea = 11 + (i * 4) - 3;
                    pdfculb.AggiuntiTesto(18, linea, formattavalore(kwad2.MeseRiferimento, 2));
                    pdfculb.AggiuntiTesto(22, linea, formattavalore(kwad2.AnnoRiferimento, 2));
                    pdfculb.AggiuntiTesto(27, linea, formattavalore(kwad2.TrattenuteEffettutate, 8));
                    pdfculb.AggiuntiTesto(38, linea, formattavalore(kwad2.CreditiScomputo, 8));
                    pdfculb.AggiuntiTesto(49, linea, formattavalore(kwad2.ImportoVersato, 8));
                    pdfculb.AggiuntiTesto(18, linea + 2, formattavalore(kwad2.Interessi, 8));
                    pdfculb.AggiuntiTesto(28, linea + 2, formattavalore(kwad2.swRavvedimento));
                    pdfculb.AggiuntiTesto(32, linea + 2, kwad2.Note);
                    pdfculb.AggiuntiTesto(43, linea + 2, kwad2.CodiceTributo);
                    pdfculb.AggiuntiTesto(50, linea + 2, kwad2.CodiceRegione);
                    pdfculb.AggiuntiTesto(55, linea + 2, formattavalore(kwad2.DataVersamento));
                }
                pdf.AggiungiPdf(pdfculb.StreamPdf());
            }
        }

        /// <summary>
        /// Prints the SV records in pages of twelve, with one QUADROSV sheet per page appended to
        /// pdf. It uses the ST sheet's slot positions and has no paired second sheet. A null or
        /// empty list prints nothing.
        /// </summary>
        void stampaSV2017(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrosv> datisv, int? idestinto)
        {
            if (datisv == null || datisv.Count == 0)
                return;
            ObservableCollection<Quadrosv[]> rigaricontainer = new ObservableCollection<Quadrosv[]>();
            int ricordare = 0;
            Quadrosv[] tempkwadtosv = new Quadrosv[12];
            for (int i = 0; i < datisv.Count; i++)
            {
                tempkwadtosv[ricordare] = datisv[i];
                if (ricordare == 11)
                {
                    rigaricontainer.Add(tempkwadtosv);
                    tempkwadtosv = new Quadrosv[12];
                    ricordare = 0;
                }
                else
                    ricordare++;
            }
            // Here the last array is added only if it holds at least one record. So 24 records
            // give exactly two pages, while 25 give three, the third holding one record and eleven
            // blanks.
            if(datisv.Count % 12 != 0)
                rigaricontainer.Add(tempkwadtosv);
            // When the count is a multiple of 12, ricordare is 0 and this loop fills an array that
            // was never added, with no effect on the output. Otherwise it pads the last added page
            // through the shared reference.
            while (ricordare < 12)
            {
                tempkwadtosv[ricordare] = new Quadrosv();
                ricordare++;
            }

            for (int u = 0; u < rigaricontainer.Count; u++)
            {

                //piva
                Quadrosv kwad = rigaricontainer[u][0];
                // Each page gets a new QUADROSV sheet. Its header positions and the provider
                // lookup match the ST sheet's.
                ClonePdf pdfcula = new ClonePdf("QUADROSV" + AnnoModello.ToString());
                pdfcula.AggiuntiTesto(32, 6, scrivalternato( aziendadastampare.CodiceFiscale,16));
                pdfcula.AggiuntiTesto(57, 10, scrivalternato((u + 1).ToString(), 2));
                if (idestinto != null)
                    pdfcula.AggiuntiTesto(42, 13,provider.GetCodiceFiscaleEstinto( idestinto));
                pdfcula.AggiuntiTesto(18, 16, formattavalore(kwad.MeseRiferimento, 2));
                pdfcula.AggiuntiTesto(22, 16, formattavalore(kwad.AnnoRiferimento, 2));
                pdfcula.AggiuntiTesto(27, 16, formattavalore(kwad.TrattenuteEffettutate, 8));
                pdfcula.AggiuntiTesto(38, 16, formattavalore(kwad.CreditiScomputo, 8));
                pdfcula.AggiuntiTesto(49, 16, formattavalore(kwad.ImportoVersato, 8));
                pdfcula.AggiuntiTesto(18, 19, formattavalore(kwad.Interessi, 8));
                pdfcula.AggiuntiTesto(28, 19, formattavalore(kwad.swRavvedimento));
                pdfcula.AggiuntiTesto(32, 19, kwad.Note);
                pdfcula.AggiuntiTesto(43, 19, kwad.CodiceTributo);
                pdfcula.AggiuntiTesto(49, 19, formattavalore(kwad.DataVersamento));
                //Riga 1
                for (int i = 1; i < 12; i++)
                {
                    kwad = rigaricontainer[u][i];
                    int linea = 20 + (i * 4)-3;
                    pdfcula.AggiuntiTesto(18, linea, formattavalore(kwad.MeseRiferimento, 2));
                    pdfcula.AggiuntiTesto(22, linea, formattavalore(kwad.AnnoRiferimento, 2));
                    pdfcula.AggiuntiTesto(27, linea, formattavalore(kwad.TrattenuteEffettutate, 8));
                    pdfcula.AggiuntiTesto(38, linea, formattavalore(kwad.CreditiScomputo, 8));
                    pdfcula.AggiuntiTesto(49, linea, formattavalore(kwad.ImportoVersato, 8));
                    pdfcula.AggiuntiTesto(18, linea + 2, formattavalore(kwad.Interessi, 8));
                    pdfcula.AggiuntiTesto(28, linea + 2, formattavalore(kwad.swRavvedimento));
                    pdfcula.AggiuntiTesto(32, linea + 2, kwad.Note);
                    pdfcula.AggiuntiTesto(43, linea + 2, kwad.CodiceTributo);
                    pdfcula.AggiuntiTesto(49, linea + 2, formattavalore(kwad.DataVersamento));
                }
                pdf.AggiungiPdf(pdfcula.StreamPdf());
            }
        }

        /// <summary>
        /// Prints a single QUADROSX page from the header record testatasx, with the page number
        /// fixed at 1. There is no null guard, so a null aziendadastampare or testatasx throws as
        /// soon as its first field is read.
        /// </summary>
        void stampaSX2017(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx) 
        {
            ClonePdf pdfcula = new ClonePdf("QUADROSX" + AnnoModello.ToString());
            int ri = 1;
            pdfcula.AggiuntiTesto(32, 6, scrivalternato( aziendadastampare.CodiceFiscale,16));
            pdfcula.AggiuntiTesto(58, 10, scrivalternato(ri.ToString(),2));
            // The SX001 fields fill two lines, 15 and 18, with four values each at the same
            // horizontal positions: 30, 40, 50 and 61.
            pdfcula.AggiuntiTesto(30, 15, formattavalore(testatasx.SX001001, 8));
            pdfcula.AggiuntiTesto(40, 15, formattavalore(testatasx.SX001002, 8));
            pdfcula.AggiuntiTesto(50, 15, formattavalore(testatasx.SX001003, 8));
            pdfcula.AggiuntiTesto(61, 15, formattavalore(testatasx.SX001005, 8));
            pdfcula.AggiuntiTesto(30, 18, formattavalore(testatasx.SX001006, 8));
            pdfcula.AggiuntiTesto(40, 18, formattavalore(testatasx.SX001007, 8));
            pdfcula.AggiuntiTesto(50, 18, formattavalore(testatasx.SX001008, 8));
            pdfcula.AggiuntiTesto(61, 18, formattavalore(testatasx.SX001009, 8));
            // The extra arguments shift these values sideways to match the template's boxes;
            // positive and negative values are applied per field, so each one must be kept with
            // bridator own field.
            pdfcula.AggiuntiTesto(23, 24, formattavalore(testatasx.SX004002, 8),2,0,false);
            pdfcula.AggiuntiTesto(31, 24, formattavalore(testatasx.SX004003, 8), 2, 0, false);
            pdfcula.AggiuntiTesto(39, 24, formattavalore(testatasx.SX004004, 8), 3, 0, false);
            pdfcula.AggiuntiTesto(48, 24, formattavalore(testatasx.SX004005, 8), -2, 0, false);
            pdfcula.AggiuntiTesto(56, 24, formattavalore(testatasx.SX004006, 8), -3, 0, false);
            pdfcula.AggiuntiTesto(64, 24, formattavalore(testatasx.SX004007, 8), -2, 0, false);
            // These three values use the one-argument formattavalore form, unlike the
            // formattavalore(..., 8) calls around them, and they get no extra placement arguments.
            pdfcula.AggiuntiTesto(25, 25, formattavalore(testatasx.SX031001));
            pdfcula.AggiuntiTesto(34, 25, formattavalore(testatasx.SX031002));
            pdfcula.AggiuntiTesto(43, 25, formattavalore(testatasx.SX031003));
            pdfcula.AggiuntiTesto(54, 26, formattavalore(testatasx.SX032001, 8), 2, 0, false);
            pdfcula.AggiuntiTesto(64, 26, formattavalore(testatasx.SX032002, 8), -3, 0, false);
            pdfcula.AggiuntiTesto(54, 27, formattavalore(testatasx.SX033001, 8), 2, 0, false);
            pdfcula.AggiuntiTesto(64, 27, formattavalore(testatasx.SX033002, 8), -3, 0, false);
            pdfcula.AggiuntiTesto(31, 30, formattavalore(testatasx.SX035001, 8));
            pdfcula.AggiuntiTesto(42, 30, formattavalore(testatasx.SX035002, 8));
            pdfcula.AggiuntiTesto(63, 30, formattavalore(testatasx.SX035003, 8));
            pdfcula.AggiuntiTesto(31, 34, formattavalore(testatasx.SX037001, 8));
            pdfcula.AggiuntiTesto(42, 34, formattavalore(testatasx.SX037002, 8));
            pdfcula.AggiuntiTesto(52, 34, formattavalore(testatasx.SX037003, 8));
            pdfcula.AggiuntiTesto(63, 34, formattavalore(testatasx.SX037004, 8));
            pdfcula.AggiuntiTesto(31, 36, formattavalore(testatasx.SX037005, 8));
            pdfcula.AggiuntiTesto(42, 36, formattavalore(testatasx.SX037006, 8));          
            pdfcula.AggiuntiTesto(31, 60, formattavalore(testatasx.SX047001, 8));
            pdfcula.AggiuntiTesto(42, 60, formattavalore(testatasx.SX047002, 8));
            pdfcula.AggiuntiTesto(52, 60, formattavalore(testatasx.SX047003, 8));
            pdfcula.AggiuntiTesto(63, 60, formattavalore(testatasx.SX047004, 8));
            pdfcula.AggiuntiTesto(31, 62, formattavalore(testatasx.SX047005, 8));
            // The SX sheet is appended to pdf here, and the method returns nothing to its caller.
            pdf.AggiungiPdf(pdfcula.StreamPdf());
        }
        #endregion
    }


}
