/*
 * Builds the 2023 CU cover page by stamping the company's, legal representative's and transmission
 * data onto the FRONTESPIZIOCU2023 template, then appends the finished page to the caller's merged
 * PDF. Both registry lookups use the shared provider and the annoredditi year.
 */
namespace DichiarazioniAnnuali.VVModel
{
    using Controlli;
    using DichiarazioniAnnuali.DataAccess;
    using DichiarazioniAnnuali.Model;
    using DichiarazioniAnnuali.VVModel;
    using GestioneAnagrafica.Model;
    using Libreria;
    using Libreria.Model;
    using LibreriaPDF;
    using LibreriaPaghe.CU;
    using Microsoft.EntityFrameworkCore;
    using System.Data.Common;

    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        private void StampaFrontespizioCU2023(MergePdf collezionepdf, FrontespizioCU frontespizioCU, Aziende aziendadastampare)
        {
            ClonePdf pdf = new ClonePdf("FRONTESPIZIOCU2023");
            pdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            // Only an explicit true marks the cancellation box; the substitution flag below works
            // the same way.
            if(frontespizioCU.swAnnullamento == true)
                pdf.AggiuntiTesto(23, 13, "X");
            if (frontespizioCU.swSostituzione == true)
                pdf.AggiuntiTesto(46, 13, "X");
            aziendecarichprinevani carica=null;
            // The representative and their role in carica come back together, so carica is read
            // only when a representative was found.
            Anagrafica rappresentante = provider.GetAnagraficaCarica(aziendadastampare.Id, out carica,annoredditi);
            AziendaStampa anag=provider.GetDatiAnagraficiAzienda(aziendadastampare.Id,annoredditi);
            pdf.AggiuntiTesto(16, 16, anag.CodiceFiscale);
            // A natural person fills surname and first name in two fields; any other subject type
            // fills only the company name.
            if (GestioneAnagrafica.Varie.PersonaFisica(anag.TipoSoggetto) == true)
            {
                pdf.AggiuntiTesto(16, 19, anag.Cognome);
                pdf.AggiuntiTesto(45, 19, anag.Nome);
            }
            else
                pdf.AggiuntiTesto(16, 19, anag.RagionprineVane);
            pdf.AggiuntiTesto(16, 22, anag.Telefono);
            pdf.AggiuntiTesto(34, 22, anag.Email);

            if (rappresentante != null)
            {
                pdf.AggiuntiTesto(16, 25, rappresentante.CodiceFiscale);
                pdf.AggiuntiTesto(44, 25, carica.Carica.ToString());
                pdf.AggiuntiTesto(16, 28, rappresentante.Cognome);
                pdf.AggiuntiTesto(46, 28, rappresentante.Nome);
            }
            pdf.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());
            pdf.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));

            pdf.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);

            if (frontespizioCU.ImpegnoATrasmettere.HasValue)
                pdf.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            if (frontespizioCU.DataImpegno.HasValue)
                pdf.AggiuntiTesto(23, 38, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));
            // Nothing is added to the collection until every field has been placed.
            collezionepdf.AggiungiPdf(pdf.StreamPdf());
        }
     private MergePdf StampaCUSintetica2023()
        {
            // The string cast picks the overload that takes a string and passes it null.
            return StampaCUSintetica2023((string)null);
        }
    }
}
