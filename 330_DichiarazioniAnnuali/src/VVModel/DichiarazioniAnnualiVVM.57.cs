/*
 * Fills the frontispiece pages of a 770 return for one company by writing text at column and row
 * grid positions on a PDF template, then appends the finished pages to a shared MergePdf. Both
 * frontispiece methods load three things through provider: the frontispiece record, the person
 * holding the company office with their office data, and the company's registry data. If no
 * frontispiece record exists they return without adding anything. StampaFrontespizio lays the data
 * out over two pages and picks a row block from the record's section number.
 * StampaFrontespizio2016 fits a different layout onto one page. stampaProva prints a numbered grid
 * for finding coordinates.
 */
using Controlli;
using Libreria;
using Libreria.Model;
using LibreriaPDF;
using System.Linq;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica;

using ControlliTelematici;
using GestioneAnagrafica.Model;
using static Controlli.Analizer;

using GestioneAnagrafica.DataAccess;
using DichiarazioniAnnuali.DataAccess;



namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Prints a coordinate ruler on the template named "VUOTA". Row 1 holds the tens digits and
        /// row 2 the units digits across 80 columns. Each later row shows its own number at column
        /// 1. A printed page therefore shows which AggiuntiTesto column and row land on which spot.
        /// </summary>
        private void stampaProva(MergePdf Pdf770)
        {
            ClonePdf ClonePdf770 = new("VUOTA");
            ClonePdf770.AggiuntiTesto(1, 1, "         1         2         3         4         5         6         7         8");
            ClonePdf770.AggiuntiTesto(1, 2, "12345678901234567890123456789012345678901234567890123456789012345678901234567890");
            // Runs 72 times and labels rows 3 through 74. For example, x = 0 writes "3" on row 3
            // and x = 71 writes "74" on row 74.
            for (int x = 0; x < 72; x++)
            {
                ClonePdf770.AggiuntiTesto(1, 3 + x, (3 + x).ToString());
            }
            

            // The rendered ruler is appended after whatever pages Pdf770 already holds, so pages
            // come out in call order.
            Pdf770.AggiungiPdf(ClonePdf770.StreamPdf());
        }
        /// <summary>
        /// Builds the two-page frontispiece. Page one holds the taxpayer's identity and contacts.
        /// Page two holds the office holder, the section counts and flags, the auditors, the
        /// intermediary, the CAF and the commitment to transmit. Nothing reaches Pdf770 until every
        /// field has been written.
        /// </summary>
        private void StampaFrontespizio(MergePdf Pdf770, Aziende aziendadastampare)
        {
            Frontespizio770 frontespizio = null;
            Anagrafica anagraficacarica = null;
            aziendecarichprinevani caricadellazienda = null;
            AziendaStampa anagraficaazienda = null;
            Comuni comune = null;
            // The template name joins "FRONTESPIZIO" with AnnoModello. For example, AnnoModello
            // 2017 gives "FRONTESPIZIO2017".
            ClonePdf ClonePdf770 = new("FRONTESPIZIO" + AnnoModello.ToString());
            if (frontespizio == null)
            {
                frontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
                // An Id of 0 means the provider found no frontispiece for this company and income
                // year. The method returns before any page is created, so the company gets no
                // frontispiece in Pdf770.
                if (frontespizio.Id == 0) return;
                
            }
            if (anagraficacarica == null)
            {
                // GetAnagraficaCarica returns the office holder's registry record and fills
                // caricadellazienda through the out parameter with the office details used on page
                // two.
                anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out caricadellazienda, annoredditi);
            }
            if (anagraficaazienda == null) anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, AnnoRedditi);

            
            ClonePdf770.SpostamentoX = 4;

            // First page. The company tax code at row 3 is written again on page two at the same
            // spot.
            ClonePdf770.NuovaPagina();
            ClonePdf770.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
            // The flags are compared with true, so both false and null leave the box empty.
            if (frontespizio.swCorrettivaTermini == true) ClonePdf770.AggiuntiTesto(25, 6, "X");
            if (frontespizio.swIntegrativa == true) ClonePdf770.AggiuntiTesto(41, 6, "X");
            if (frontespizio.swIntegrativaParziale == true) ClonePdf770.AggiuntiTesto(56, 5, "X");
            // A natural person gets surname, name, birth details and residence; any other entity
            // gets bridator business name, registered office and status codes, placed lower on the same
            // page.
            if (Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                ClonePdf770.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
                ClonePdf770.AggiuntiTesto(46, 9, anagraficaazienda.Nome);
                // The birth municipality is looked up by cadastral code. If no match is found, its
                // name and province code stay blank and the rest of the page still prints.
                comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                if (comune != null)
                {
                    ClonePdf770.AggiuntiTesto(16, 18, comune.Descrizione);
                    ClonePdf770.AggiuntiTesto(45, 18, comune.CodiceAuto);
                }
                // Dates are written with spaces between the parts so that each part falls into bridator
                // own box on the form.
                if (anagraficaazienda.DataNascita != null) ClonePdf770.AggiuntiTesto(51, 18, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
                // Any Sesso other than "M", including null or empty, marks the second box. The
                // office holder on page two is treated differently: only "M" or "F" marks a box.
                if (anagraficaazienda.Sesso == "M") ClonePdf770.AggiuntiTesto(65, 18, "X"); else ClonePdf770.AggiuntiTesto(69, 18, "X");
                // The residence is found by matching ComuneIstat against CodiceCatastale. The
                // match fills name, province code and cadastral code on row 21, and the street
                // address and postcode go on row 24.
                comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.ComuneIstat);
                if (comune != null)
                {
                    ClonePdf770.AggiuntiTesto(23, 21, comune.Descrizione);
                    ClonePdf770.AggiuntiTesto(62, 21, comune.CodiceAuto);
                    ClonePdf770.AggiuntiTesto(67, 21, comune.CodiceCatastale);
                }
                ClonePdf770.AggiuntiTesto(23, 24,anagraficaazienda.Indirizzo);
                ClonePdf770.AggiuntiTesto(64, 24,anagraficaazienda.Cap);
            }
            else
            {
                // The business name goes in the same spot as a natural person's surname (16, 9).
                // ComuneIstat is written as stored, not looked up, and the status, nature and
                // situation codes share row 42.
                ClonePdf770.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);
                ClonePdf770.AggiuntiTesto(23, 30, anagraficaazienda.Comune);
                ClonePdf770.AggiuntiTesto(60, 30, anagraficaazienda.Provincia);
                ClonePdf770.AggiuntiTesto(65, 30, anagraficaazienda.ComuneIstat);
                ClonePdf770.AggiuntiTesto(23, 33, anagraficaazienda.Indirizzo);
                ClonePdf770.AggiuntiTesto(64, 33, anagraficaazienda.Cap);
                ClonePdf770.AggiuntiTesto(23, 42, anagraficaazienda.Stato);
                ClonePdf770.AggiuntiTesto(32, 42, anagraficaazienda.Natura);
                ClonePdf770.AggiuntiTesto(40, 42, anagraficaazienda.Situazione);
            }
            // These fields print for both kinds of taxpayer: tax code, activity code and phone on
            // row 12, then fax and email on row 15.
            ClonePdf770.AggiuntiTesto(16, 12, anagraficaazienda.CodiceFiscale);
           
           ClonePdf770.AggiuntiTesto(45, 12, anagraficaazienda.CodiceAttivita);
          
            ClonePdf770.AggiuntiTesto(53, 12, anagraficaazienda.Telefono);

            ClonePdf770.AggiuntiTesto(16, 15, anagraficaazienda.Fax);

            ClonePdf770.AggiuntiTesto(32, 15, anagraficaazienda.Email);







            // Second page, built on the same ClonePdf, so one stream carries both pages.
            ClonePdf770.NuovaPagina();
            ClonePdf770.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
            // anagraficacarica and caricadellazienda are used here without a null check, so
            // GetAnagraficaCarica must return both for this page to print.
            ClonePdf770.AggiuntiTesto(16, 7, anagraficacarica.CodiceFiscale);
            ClonePdf770.AggiuntiTesto(39, 7, caricadellazienda.Carica.ToString());
            if (caricadellazienda.DataNomina != null) ClonePdf770.AggiuntiTesto(60, 6, caricadellazienda.DataNomina.Value.ToString("dd MM yyyy"));
            ClonePdf770.AggiuntiTesto(16, 10, anagraficacarica.Cognome);
            ClonePdf770.AggiuntiTesto(45, 10, anagraficacarica.Nome);
            if (anagraficacarica.Sesso == "M") ClonePdf770.AggiuntiTesto(65, 10, "X");
            if (anagraficacarica.Sesso == "F") ClonePdf770.AggiuntiTesto(70, 10, "X");
            // This format puts two spaces before the year, which moves the year one column further
            // right than in the other dates. For example, 5 March 1970 becomes "05 03  1970".
            if (anagraficacarica.DataNascita != null) ClonePdf770.AggiuntiTesto(16, 13, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));

            if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
            {
                // The lookup uses ListaComuniNascita, not ListaComuni. Its result is used without
                // a null check, so a LuogoNascita that is set must exist in that list.
                var comunenascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);
                ClonePdf770.AggiuntiTesto(30, 13, comunenascita.Descrizione);
                ClonePdf770.AggiuntiTesto(65, 13, comunenascita.CodiceAuto);
            }
            ClonePdf770.AggiuntiTesto(48, 16, anagraficacarica.DescrizioneComuneLegale);
            ClonePdf770.AggiuntiTesto(37, 19, anagraficacarica.TelefonoDomicilio);

            // Sezione chooses the row block for the counts and return-section flags: 1 uses row
            // 23, 2 row 26, 3 rows 30 and 32, and 4 rows 35 to 38. Any other value prints none of
            // them. Each block fills only the boxes that its section carries.
            if (frontespizio.Sezione == 1)
            {
                // NumeroLD and NumeroLA are printed as text only when set.
                if (frontespizio.NumeroLD != null) { ClonePdf770.AggiuntiTesto(19, 23, frontespizio.NumeroLD.ToString()); };
                if (frontespizio.NumeroLA != null) { ClonePdf770.AggiuntiTesto(34, 23, frontespizio.NumeroLA.ToString()); };
                if (frontespizio.swQuadroSS == true) ClonePdf770.AggiuntiTesto(41, 23, "X");
                if (frontespizio.swQuadroST == true) ClonePdf770.AggiuntiTesto(47, 23, "X");
                if (frontespizio.swQuadroSV == true) ClonePdf770.AggiuntiTesto(53, 23, "X");
                if (frontespizio.swQuadroSX == true) ClonePdf770.AggiuntiTesto(58, 23, "X");
                if (frontespizio.swQuadroSY == true) ClonePdf770.AggiuntiTesto(62, 23, "X");
                if (frontespizio.swOrdinario == true) ClonePdf770.AggiuntiTesto(67, 23, "X");
                
            }

            // Section 2 carries only the two counts and the SS and SY flags.
            if (frontespizio.Sezione == 2)
            {
                if (frontespizio.NumeroLD != null) ClonePdf770.AggiuntiTesto(28, 26, frontespizio.NumeroLD.ToString());
                if (frontespizio.NumeroLA != null) ClonePdf770.AggiuntiTesto(49, 26, frontespizio.NumeroLA.ToString());
                if (frontespizio.swQuadroSS == true) ClonePdf770.AggiuntiTesto(57, 26, "X");
                if (frontespizio.swQuadroSY == true) ClonePdf770.AggiuntiTesto(62, 26, "X");
            }

            // Section 3 has no NumeroLA count. It adds the other subject's tax code on row 32.
            if (frontespizio.Sezione == 3)
            {
                if (frontespizio.NumeroLD != null) ClonePdf770.AggiuntiTesto(20, 30, frontespizio.NumeroLD.ToString());
                if (frontespizio.swQuadroSS == true) ClonePdf770.AggiuntiTesto(38, 30, "X");
                if (frontespizio.swQuadroST == true) ClonePdf770.AggiuntiTesto(45, 30, "X");
                if (frontespizio.swQuadroSV == true) ClonePdf770.AggiuntiTesto(51, 30, "X");
                if (frontespizio.swQuadroSX == true) ClonePdf770.AggiuntiTesto(56, 30, "X");
                if (frontespizio.swQuadroSY == true) ClonePdf770.AggiuntiTesto(61, 30, "X");
                if (frontespizio.swOrdinario == true) ClonePdf770.AggiuntiTesto(67, 30, "X");
                ClonePdf770.AggiuntiTesto(49, 32, frontespizio.CodiceFiscaleAltroSoggetto);
            }
            // Section 4 has no NumeroLD count and no SV flag. The other subject's tax code goes on
            // row 38.
            if (frontespizio.Sezione == 4)
            {
                if (frontespizio.NumeroLA != null) ClonePdf770.AggiuntiTesto(20, 36, frontespizio.NumeroLA.ToString());
                if (frontespizio.swQuadroSS == true) ClonePdf770.AggiuntiTesto(46, 36, "X");
                if (frontespizio.swQuadroST == true) ClonePdf770.AggiuntiTesto(52, 36, "X");
                if (frontespizio.swQuadroSX == true) ClonePdf770.AggiuntiTesto(57, 36, "X");
                if (frontespizio.swQuadroSY == true) ClonePdf770.AggiuntiTesto(61, 36, "X");
                if (frontespizio.swOrdinario == true) ClonePdf770.AggiuntiTesto(67, 35, "X");

                ClonePdf770.AggiuntiTesto(49, 38, frontespizio.CodiceFiscaleAltroSoggetto);

            }

            // The intermediary notice flag and the special-situation code are written outside the
            // section blocks, so they print whatever Sezione holds.
            if (frontespizio.swAvvisoIntermediario == true) ClonePdf770.AggiuntiTesto(69, 40, "X");

            if (frontespizio.SituazioniParticolari != null) ClonePdf770.AggiuntiTesto(26, 43, frontespizio.SituazioniParticolari.ToString());


            // Up to five auditors are printed, each on bridator own row, two rows apart (46, 48, ...
            // 54). An auditor is printed only when bridator subject code is set; bridator tax code is not
            // checked.
            if (frontespizio.SoggettoRevisore1 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 46, frontespizio.SoggettoRevisore1.ToString());
                ClonePdf770.AggiuntiTesto(20, 46, frontespizio.CodiceFiscaleRevisore1);
            }
            if (frontespizio.SoggettoRevisore2 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 48, frontespizio.SoggettoRevisore2.ToString());
                ClonePdf770.AggiuntiTesto(20, 48, frontespizio.CodiceFiscaleRevisore2);
            }
            if (frontespizio.SoggettoRevisore3 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 50, frontespizio.SoggettoRevisore3.ToString());
                ClonePdf770.AggiuntiTesto(20, 50, frontespizio.CodiceFiscaleRevisore3);
            }
            if (frontespizio.SoggettoRevisore4 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 52, frontespizio.SoggettoRevisore4.ToString());
                ClonePdf770.AggiuntiTesto(20, 52, frontespizio.CodiceFiscaleRevisore4);
            }
            if (frontespizio.SoggettoRevisore5 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 54, frontespizio.SoggettoRevisore5.ToString());
                ClonePdf770.AggiuntiTesto(20, 54, frontespizio.CodiceFiscaleRevisore5);
            }
            // The intermediary's tax code is written even when it is empty. The commitment fields
            // below follow on rows 59 to 63.
            ClonePdf770.AggiuntiTesto(33, 57, frontespizio.CodiceFiscaleIntermediario);
            // The CAF's tax code and name are read only when IdCaf is set. Bridator name goes next to
            // the intermediary's tax code, and bridator tax code goes at row 65.
            if (frontespizio.IdCaf != null)
            {
                provider.GetDatiCaf(frontespizio.IdCaf.Value, out string fiscecaf, out string descrizionecaf);
                ClonePdf770.AggiuntiTesto(64, 57, descrizionecaf);
                ClonePdf770.AggiuntiTesto(57, 65, fiscecaf);
            }
            // ImpegnoATrasmettere is printed as its text value only when set. The receive-notice
            // flag is marked only when true.
            if (frontespizio.ImpegnoATrasmettere != null) ClonePdf770.AggiuntiTesto(69, 59, frontespizio.ImpegnoATrasmettere.ToString());
            if (frontespizio.swRicezioneAvviso == true) ClonePdf770.AggiuntiTesto(69, 61, "X");
            if (frontespizio.DataImpegno != null) ClonePdf770.AggiuntiTesto(23, 63, frontespizio.DataImpegno.Value.ToString("dd MM yyyy"));
            // The tax code of the professional who signs the compliance stamp goes on row 68, the
            // last field before the pages are appended.
            ClonePdf770.AggiuntiTesto(16, 68, frontespizio.CodiceFiscaleProfessionistaVisto);

            // Both pages are appended to Pdf770 as one stream.
            Pdf770.AggiungiPdf(ClonePdf770.StreamPdf());
        }
        /// <summary>
        /// Builds the one-page frontispiece layout. Loading and the early return match
        /// StampaFrontespizio, but there is no second NuovaPagina. The office holder data starts on
        /// row 24 of the same page. The return-section flags are not tied to Sezione. Auditors sit
        /// one row lower, and the CAF tax code moves to column 16.
        /// </summary>
        private void StampaFrontespizio2016(MergePdf Pdf770, Aziende aziendadastampare)
        {
            Frontespizio770 frontespizio = null;
            Anagrafica anagraficacarica = null;
            aziendecarichprinevani caricadellazienda = null;
            AziendaStampa anagraficaazienda = null;
            Comuni comune = null;
            ClonePdf ClonePdf770 = new("FRONTESPIZIO" + AnnoModello.ToString());
            if (frontespizio == null)
            {
                frontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
                // As in StampaFrontespizio, an Id of 0 means no record, and nothing is added to
                // Pdf770.
                if (frontespizio.Id == 0) return;

            }
            if (anagraficacarica == null)
            {
                anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out caricadellazienda, annoredditi);
            }
            if (anagraficaazienda == null) anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, AnnoRedditi);


            ClonePdf770.SpostamentoX = 4;

            ClonePdf770.NuovaPagina();
            // In this layout the header tax code starts at column 15, not 16, and there is no
            // partial-integrative flag.
            ClonePdf770.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);
            if (frontespizio.swCorrettivaTermini == true) ClonePdf770.AggiuntiTesto(26, 6, "X");
            if (frontespizio.swIntegrativa == true) ClonePdf770.AggiuntiTesto(41, 6, "X");
            // A natural person gets only name and birth data, with the birth data on row 12. No
            // residence is printed. Any other entity gets only its business name.
            if (Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                ClonePdf770.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
                ClonePdf770.AggiuntiTesto(46, 9, anagraficaazienda.Nome);
                comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                if (comune != null)
                {
                    ClonePdf770.AggiuntiTesto(16, 12, comune.Descrizione);
                    ClonePdf770.AggiuntiTesto(45, 12, comune.CodiceAuto);
                }
                if (anagraficaazienda.DataNascita != null) ClonePdf770.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
                // As in the other layout, any Sesso other than "M" marks the second box.
                if (anagraficaazienda.Sesso == "M") ClonePdf770.AggiuntiTesto(65, 12, "X"); else ClonePdf770.AggiuntiTesto(69, 12, "X");
             
            }
            else
            {
                ClonePdf770.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);
               
            }
        
            // Tax code, activity code, phone, email and the status, nature and situation codes
            // print for every taxpayer type here. In the two-page layout the status codes print
            // only for entities.
            ClonePdf770.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);

            ClonePdf770.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);

            ClonePdf770.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
            ClonePdf770.AggiuntiTesto(16, 18, anagraficaazienda.Email);
            ClonePdf770.AggiuntiTesto(24, 21, anagraficaazienda.Stato);
            ClonePdf770.AggiuntiTesto(32, 21, anagraficaazienda.Natura);
            ClonePdf770.AggiuntiTesto(40, 21, anagraficaazienda.Situazione);



  



            // The office holder section continues on the same page. As before, both
            // GetAnagraficaCarica results are used without null checks.
            ClonePdf770.AggiuntiTesto(16, 24, anagraficacarica.CodiceFiscale);
            ClonePdf770.AggiuntiTesto(39, 24, caricadellazienda.Carica.ToString());
            // The bankruptcy opening date is printed only in this layout, at column 45 on the
            // office holder's row.
            if (caricadellazienda.DataAperturaFallimento != null) ClonePdf770.AggiuntiTesto(45, 24, caricadellazienda.DataAperturaFallimento.Value.ToString("dd MM yyyy"));
            if (caricadellazienda.DataNomina != null) ClonePdf770.AggiuntiTesto(60, 24, caricadellazienda.DataNomina.Value.ToString("dd MM yyyy"));
            ClonePdf770.AggiuntiTesto(16, 27, anagraficacarica.Cognome);
            ClonePdf770.AggiuntiTesto(45, 27, anagraficacarica.Nome);
            if (anagraficacarica.Sesso == "M") ClonePdf770.AggiuntiTesto(65, 27, "X");
            if (anagraficacarica.Sesso == "F") ClonePdf770.AggiuntiTesto(70, 27, "X");
            // The same two-space date format as in StampaFrontespizio shifts the year one column
            // right.
            if (anagraficacarica.DataNascita != null) ClonePdf770.AggiuntiTesto(16, 30, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));

            if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
            {
                // Same ListaComuniNascita lookup as in StampaFrontespizio, with the same need for
                // a match.
                var comunenascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);
                ClonePdf770.AggiuntiTesto(30, 30, comunenascita.Descrizione);
                ClonePdf770.AggiuntiTesto(65, 30, comunenascita.CodiceAuto);
            }
            ClonePdf770.AggiuntiTesto(48, 33, anagraficacarica.DescrizioneComuneLegale);
            ClonePdf770.AggiuntiTesto(37, 36, anagraficacarica.TelefonoDomicilio);

           

            // The ST, SV, SX and SY flags share row 39 whatever Sezione holds. The SS and ordinary
            // flags are not printed in this layout.
            if (frontespizio.swQuadroST == true) ClonePdf770.AggiuntiTesto(52, 39, "X");
            if (frontespizio.swQuadroSV == true) ClonePdf770.AggiuntiTesto(58, 39, "X");
            if (frontespizio.swQuadroSX == true) ClonePdf770.AggiuntiTesto(63, 39, "X");
            if (frontespizio.swQuadroSY == true) ClonePdf770.AggiuntiTesto(68, 39, "X");

            // The separate-submission flags for LD and LA go on row 41. The other subject's tax
            // code is written there even when empty.
            if (frontespizio.swSeparataLD == true) ClonePdf770.AggiuntiTesto(16, 41, "X");
            if (frontespizio.swSeparataLA == true) ClonePdf770.AggiuntiTesto(22, 41, "X");
            ClonePdf770.AggiuntiTesto(47, 41, frontespizio.CodiceFiscaleAltroSoggetto);

            if (frontespizio.swAvvisoIntermediario == true) ClonePdf770.AggiuntiTesto(69, 42, "X");

            if (frontespizio.SituazioniParticolari != null) ClonePdf770.AggiuntiTesto(26, 45, frontespizio.SituazioniParticolari.ToString());

            // The attestation box is at column 7, left of every other field on the page.
            if (frontespizio.swAttestazione == true) ClonePdf770.AggiuntiTesto(7, 46, "X");


            // Up to five auditors on rows 47, 49, 51, 53 and 55. Each prints only when its subject
            // code is set.
            if (frontespizio.SoggettoRevisore1 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 47, frontespizio.SoggettoRevisore1.ToString());
                ClonePdf770.AggiuntiTesto(20, 47, frontespizio.CodiceFiscaleRevisore1);
            }
            if (frontespizio.SoggettoRevisore2 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 49, frontespizio.SoggettoRevisore2.ToString());
                ClonePdf770.AggiuntiTesto(20, 49, frontespizio.CodiceFiscaleRevisore2);
            }
            if (frontespizio.SoggettoRevisore3 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 51, frontespizio.SoggettoRevisore3.ToString());
                ClonePdf770.AggiuntiTesto(20, 51, frontespizio.CodiceFiscaleRevisore3);
            }
            if (frontespizio.SoggettoRevisore4 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 53, frontespizio.SoggettoRevisore4.ToString());
                ClonePdf770.AggiuntiTesto(20, 53, frontespizio.CodiceFiscaleRevisore4);
            }
            if (frontespizio.SoggettoRevisore5 != null)
            {
                ClonePdf770.AggiuntiTesto(16, 55, frontespizio.SoggettoRevisore5.ToString());
                ClonePdf770.AggiuntiTesto(20, 55, frontespizio.CodiceFiscaleRevisore5);
            }




            ClonePdf770.AggiuntiTesto(33, 58, frontespizio.CodiceFiscaleIntermediario);
            // When IdCaf is set, the CAF name goes beside the intermediary's tax code on row 58
            // and the CAF tax code goes at column 16 on row 65.
            if (frontespizio.IdCaf != null)
            {
                provider.GetDatiCaf(frontespizio.IdCaf.Value, out string fiscecaf, out string descrizionecaf);
                ClonePdf770.AggiuntiTesto(64, 58, descrizionecaf);
                ClonePdf770.AggiuntiTesto(16, 65, fiscecaf);
            }
            if (frontespizio.ImpegnoATrasmettere != null) ClonePdf770.AggiuntiTesto(69, 59, frontespizio.ImpegnoATrasmettere.ToString());
            if (frontespizio.swRicezioneAvviso == true) ClonePdf770.AggiuntiTesto(69, 60, "X");
            if (frontespizio.DataImpegno != null) ClonePdf770.AggiuntiTesto(23, 62, frontespizio.DataImpegno.Value.ToString("dd MM yyyy"));
            ClonePdf770.AggiuntiTesto(16, 67, frontespizio.CodiceFiscaleProfessionistaVisto);

            // The single page is appended to Pdf770 after any pages added by earlier calls.
            Pdf770.AggiungiPdf(ClonePdf770.StreamPdf());
        }


    }
}
