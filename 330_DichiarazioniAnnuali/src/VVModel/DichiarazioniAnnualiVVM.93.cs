/*
 * Builds the 2021 CU cover page from a PDF template, filling the form fields with the company's
 * details, its legal representative and the cover-page flags, then appends the page to a shared
 * merge collection. A parameterless overload forwards to the CU-sintetica printer with a null
 * argument.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Model;
using LibreriaPDF;
using Microsoft.EntityFrameworkCore;
using System;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        private void StampaFrontespizioCU2021(MergePdf collezionepdf, FrontespizioCU frontespizioCU, Aziende aziendadastampare)
        {
            ClonePdf pdf = new ClonePdf("FRONTESPIZIOCU2021");
            pdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16)); //Codice fiscale
            if (frontespizioCU.swAnnullamento == true)
                pdf.AggiuntiTesto(23, 13, "X"); //Annullamento
            if (frontespizioCU.swSostituzione == true)
                pdf.AggiuntiTesto(46, 13, "X"); //Sostituzione
            aziendecarichprinevani cs = null;
            // cs comes back through the out parameter and is read only inside the representative
            // null check below, so this code relies on it being set whenever an anagrafica is
            // returned.
            Anagrafica anagraficalegalerappresentante = provider.GetAnagraficaCarica(aziendadastampare.Id, out cs, annoredditi);
            // Registry data for annoredditi is fetched here and used for the fields below, rather
            // than those on the aziendadastampare parameter.
            AziendaStampa aziendastampare= provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
            pdf.AggiuntiTesto(16, 16, aziendastampare.CodiceFiscale);
            // Natural persons get surname and first name in two fields; any other subject gets its
            // single company name.
            if (GestioneAnagrafica.Varie.PersonaFisica(aziendastampare.TipoSoggetto))
            {
                pdf.AggiuntiTesto(16, 19, aziendastampare.Cognome);
                pdf.AggiuntiTesto(45, 19, aziendastampare.Nome);
            }
            else
                pdf.AggiuntiTesto(16, 19, aziendastampare.RagionprineVane);
            pdf.AggiuntiTesto(16, 22, aziendastampare.Telefono);
            pdf.AggiuntiTesto(34, 22, aziendastampare.Email);
            if (anagraficalegalerappresentante != null)
            {
                pdf.AggiuntiTesto(16, 25, anagraficalegalerappresentante.CodiceFiscale);
                pdf.AggiuntiTesto(44, 25, cs.Carica.ToString());
                pdf.AggiuntiTesto(16, 28, anagraficalegalerappresentante.Cognome);
                pdf.AggiuntiTesto(46, 28, anagraficalegalerappresentante.Nome);
            }
            pdf.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());
            pdf.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));
            pdf.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
            // The optional values are written only when present, so empty fields stay blank on the
            // form.
            if (frontespizioCU.ImpegnoATrasmettere != null)
                pdf.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            if (frontespizioCU.DataImpegno != null)
                pdf.AggiuntiTesto(23, 38, ((DateTime)frontespizioCU.DataImpegno).ToString("dd MM yyyy"));
            // The page is appended to the caller's collection; nothing is returned.
            collezionepdf.AggiungiPdf(pdf.StreamPdf());
        }

        private MergePdf StampaCUSintetica2021()
        {
            // Passes null to the overload that takes one argument.
            return StampaCUSintetica2021(null);
        }
}
}
