/*
 * Builds the frontispiece page of the 770 return for one company and appends it to a merged PDF.
 * StampaFrontespizio2017 loads three records through provider: the saved frontispiece for the
 * income year, the registry data of the person holding a role in the company together with that
 * role record, and the company's own registry data. It writes each value as text at grid
 * coordinates on one new page of a ClonePdf template. The finished page stream then goes to the
 * caller's MergePdf.
 */
namespace DichiarazioniAnnuali.VVModel;

using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Document;
using DichiarazioniAnnuali.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica.Model;
using System.Text.Json;
using Newtonsoft.Json;
using System.Linq;
using static DichiarazioniAnnuali.Document.FillPDFForm;
using GestioneAnagrafica.DataAccess;
using Libreria.Classi;
using Libreria.Model;
using Microsoft.Win32;
using LibreriaPDF;
using Libreria.Model.Istanze;
using Static = DichiarazioniAnnuali.Document.Statiche.Static;
using DichiarazioniAnnuali.Data;
using DAGroupBy = DichiarazioniAnnuali.Data.DichiarazioniAnnualiGroupBy;
using Main.Classi;
using Libreria.Varie;

public partial class DichiarazioniAnnualiVVM : ZENRELORModel
{
    /// <summary>
    /// Pdf770 receives a page only when a frontispiece record exists for the company;
    /// aziendadastampare must be non-null, because its Id drives every lookup and its CodiceFiscale
    /// is printed first.
    /// </summary>
    private void StampaFrontespizio2017(MergePdf Pdf770, Aziende aziendadastampare)
    {
        // All four locals start null, so each null check below always runs its load.
        DichiarazioniAnnuali.Model.Frontespizio770 frontespizio = null;
        Anagrafica anagraficacarica = null;
        aziendecarichprinevani aziendacarica = null;
        DichiarazioniAnnuali.Model.AziendaStampa anagraficaazienda = null;
        // The template name comes from AnnoModello; for example, 2017 gives "FRONTESPIZIO2017".
        ClonePdf pdf = new ClonePdf($"FRONTESPIZIO{this.AnnoModello}");

        if (frontespizio == null)
        {
            frontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
            // An Id of 0 means no frontispiece is saved for that company and year, so the method
            // returns before any page is opened or appended.
            if (frontespizio.Id == 0) return;
        }
        if (anagraficacarica == null)
        {
            // The out parameter fills aziendacarica, the role record whose Carica, bankruptcy date
            // and appointment date are printed on row 25, so both results are dereferenced below.
            anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out aziendacarica, annoredditi);
        }
        if (anagraficaazienda == null)
            anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);


        pdf.SpostamentoX = 4.0F;
        pdf.NuovaPagina();
        pdf.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);

        // A null or empty substitute type prints as "1".
        var tipologiasostituto = !string.IsNullOrEmpty(frontespizio.TipologiaSostituto) ? frontespizio.TipologiaSostituto.ToString() : "1";

        pdf.AggiuntiTesto(24, 6, tipologiasostituto);

        // The flags are compared with true, so a null value leaves the box blank, just like false.
        if (frontespizio.swCorrettivaTermini == true) pdf.AggiuntiTesto(38, 6, "X");
        if (frontespizio.swIntegrativa == true) pdf.AggiuntiTesto(54, 6, "X");
        if (frontespizio.EventiEccezionali.HasValue) pdf.AggiuntiTesto(68, 6, frontespizio.EventiEccezionali.Value.ToString());

        // For a natural person, surname, name, birthplace, birth date and sex fill rows 9 and 12.
        // Otherwise only the company name is printed, at the surname's position on row 9.
        if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
        {
            pdf.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
            pdf.AggiuntiTesto(46, 9, anagraficaazienda.Nome);
            // The company's birthplace is looked up in ListaComuni, while the representative's
            // below uses ListaComuniNascita. When no match is found, both the town and bridator
            // province code are left blank.
            var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
            if (comune != null)
            {
                pdf.AggiuntiTesto(16, 12, comune.Descrizione);
                pdf.AggiuntiTesto(45, 12, comune.CodiceAuto);
            }
            if (anagraficaazienda.DataNascita.HasValue)
                pdf.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
            // Any value other than "M", including null, marks the second box. The representative's
            // check further down marks a box only for exactly "M" or "F".
            if (anagraficaazienda.Sesso == "M") pdf.AggiuntiTesto(65, 12, "X"); else pdf.AggiuntiTesto(69, 12, "X");
        }
        else pdf.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);

        // Tax code, activity code, phone, email and the state, nature and situation codes are
        // printed even when empty.
        pdf.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);

        pdf.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
        pdf.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
        pdf.AggiuntiTesto(16, 18, anagraficaazienda.Email);
        pdf.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
        pdf.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
        pdf.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);
        pdf.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
        pdf.AggiuntiTesto(39, 25, aziendacarica.Carica.ToString());

        if (aziendacarica.DataAperturaFallimento.HasValue) pdf.AggiuntiTesto(45, 25, aziendacarica.DataAperturaFallimento.Value.ToString("dd MM yyyy"));
        if (aziendacarica.DataNomina.HasValue) pdf.AggiuntiTesto(60, 25, aziendacarica.DataNomina.Value.ToString("dd MM yyyy"));
        pdf.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
        pdf.AggiuntiTesto(45, 28, anagraficacarica.Nome);
        if (anagraficacarica.Sesso == "M") pdf.AggiuntiTesto(64, 28, "X");
        if (anagraficacarica.Sesso == "F") pdf.AggiuntiTesto(69, 28, "X");

        if (anagraficacarica.DataNascita.HasValue) pdf.AggiuntiTesto(16, 31, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));

        // The birthplace lookup is skipped when the cadastral code is null or empty, and a code
        // with no match leaves both fields blank.
        if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
        {
            var comune = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);
            if (comune != null)
            {
                pdf.AggiuntiTesto(30, 31, comune.Descrizione);
                pdf.AggiuntiTesto(65, 31, comune.CodiceAuto);
            }
        }

        // Only the description of the legal-address town is printed, on row 34.
        pdf.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);

        pdf.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);

        // These four return-section flags share row 39 and the two separate-filing flags share row
        // 41, each shown as an "X" at its own column.
        if (frontespizio.swQuadroST == true) pdf.AggiuntiTesto(58, 39, "X");
        if (frontespizio.swQuadroSV == true) pdf.AggiuntiTesto(62, 39, "X");
        if (frontespizio.swQuadroSX == true) pdf.AggiuntiTesto(65, 39, "X");
        if (frontespizio.swQuadroSY == true) pdf.AggiuntiTesto(69, 39, "X");
        if (frontespizio.swSeparataLD == true) pdf.AggiuntiTesto(16, 41, "X");
        if (frontespizio.swSeparataLA == true) pdf.AggiuntiTesto(22, 41, "X");

        if (frontespizio.swAvvisoIntermediario == true) pdf.AggiuntiTesto(69, 42, "X");

        if (frontespizio.SituazioniParticolari.HasValue) pdf.AggiuntiTesto(26, 45, frontespizio.SituazioniParticolari.ToString());

        // These two entries use the longer AggiuntiTesto overload with three extra arguments and
        // start at column 8, unlike the other fields.
        if (frontespizio.swAttestazione == true) pdf.AggiuntiTesto(8, 46, "X", 0, 4, false);
        if (frontespizio.NonTrasmissioneQuadri.HasValue)
            pdf.AggiuntiTesto(8, 50, frontespizio.NonTrasmissioneQuadri.ToString(), 0, 4, false);

        // The five auditor rows sit two units apart, from 47 to 55. A row is printed only when bridator
        // subject code has a value, and bridator tax code is printed with it.
        if (frontespizio.SoggettoRevisore1.HasValue)
        {
            pdf.AggiuntiTesto(16, 47, frontespizio.SoggettoRevisore1.ToString());
            pdf.AggiuntiTesto(20, 47, frontespizio.CodiceFiscaleRevisore1);
        }
        if (frontespizio.SoggettoRevisore2.HasValue)
        {
            pdf.AggiuntiTesto(16, 49, frontespizio.SoggettoRevisore2.ToString());
            pdf.AggiuntiTesto(20, 49, frontespizio.CodiceFiscaleRevisore2);
        }
        if (frontespizio.SoggettoRevisore3.HasValue)
        {
            pdf.AggiuntiTesto(16, 51, frontespizio.SoggettoRevisore3.ToString());
            pdf.AggiuntiTesto(20, 51, frontespizio.CodiceFiscaleRevisore3);
        }
        if (frontespizio.SoggettoRevisore4.HasValue)
        {
            pdf.AggiuntiTesto(16, 53, frontespizio.SoggettoRevisore4.ToString());
            pdf.AggiuntiTesto(20, 53, frontespizio.CodiceFiscaleRevisore4);
        }
        if (frontespizio.SoggettoRevisore5.HasValue)
        {
            pdf.AggiuntiTesto(16, 55, frontespizio.SoggettoRevisore5.ToString());
            pdf.AggiuntiTesto(20, 55, frontespizio.CodiceFiscaleRevisore5);
        }

        // The intermediary's tax code is printed whether or not a CAF is linked.
        pdf.AggiuntiTesto(33, 57, frontespizio.CodiceFiscaleIntermediario);
        // The CAF's tax code goes on row 59 and its name on row 66, only when IdCaf has a value;
        // both come back through out parameters of GetDatiCaf.
        if (frontespizio.IdCaf.HasValue)
        {
            string denominazione;
            string codruziofisc;
            provider.GetDatiCaf(frontespizio.IdCaf.Value, out denominazione, out codruziofisc);
            pdf.AggiuntiTesto(64, 59, codruziofisc);
            pdf.AggiuntiTesto(16, 66, denominazione);
        }
        // The commitment-to-transmit value shares row 59 with the CAF tax code but sits at column
        // 69.
        if (frontespizio.ImpegnoATrasmettere.HasValue)
            pdf.AggiuntiTesto(69, 59, frontespizio.ImpegnoATrasmettere.ToString());
        if (frontespizio.swRicezioneAvviso == true) pdf.AggiuntiTesto(69, 61, "X");
        if (frontespizio.DataImpegno.HasValue)
            pdf.AggiuntiTesto(23, 63, frontespizio.DataImpegno.Value.ToString("dd MM yyyy"));
        pdf.AggiuntiTesto(16, 68, frontespizio.CodiceFiscaleProfessionistaVisto);


        // The page is handed to the merge only here, at the end, so the early return above leaves
        // Pdf770 untouched.
        Pdf770.AggiungiPdf(pdf.StreamPdf());
    }
}
