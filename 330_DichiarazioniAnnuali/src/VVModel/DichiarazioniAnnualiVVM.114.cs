/*
 * Fills a cloned CU frontispiece PDF template with the declarant company's data, its contact
 * details, an optional person found through GetAnagraficaCarica with their role, and the
 * frontispiece flags and counts, then appends the page to a caller-owned MergePdf. The data comes
 * from the provider for the current annoredditi. The parameterless summary-CU overload simply
 * forwards to its string overload.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria.Model;
using LibreriaPDF;
using System.ComponentModel.DataAnnotations;
using static GestioneAnagrafica.Varie;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Returns nothing. The finished page's only effect is being appended to collezionepdf, so
        /// the caller controls its position in the merged document by when it calls this.
        /// </summary>
        private void StampaFrontespizioCU2025(MergePdf collezionepdf, FrontespizioCU frontespizioCU, Aziende aziendadastampare)
        {
            ClonePdf clonefrontespizio = new ClonePdf("FRONTESPIZIOCU2025");
            clonefrontespizio.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            if (frontespizioCU.swAnnullamento == true)
                clonefrontespizio.AggiuntiTesto(23, 13, "X");
            if (frontespizioCU.swSostituzione == true)
                clonefrontespizio.AggiuntiTesto(46, 13, "X");
            aziendecarichprinevani aziendecariche = null;
            // When anagrafica comes back null, the whole signer block below is skipped and those
            // cells stay blank.
            Anagrafica anagrafica = provider.GetAnagraficaCarica(aziendadastampare.Id, out aziendecariche, this.annoredditi);
            DichiarazioniAnnuali.Model.AziendaStampa aziendastampa = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, this.annoredditi);
            clonefrontespizio.AggiuntiTesto(16, 16, aziendastampa.CodiceFiscale);
            // Natural persons get surname and first name in two cells. Other subjects get the
            // company name in the cell the surname would use.
            if (GestioneAnagrafica.Varie.PersonaFisica(aziendastampa.TipoSoggetto))
            {
                clonefrontespizio.AggiuntiTesto(16, 19, aziendastampa.Cognome);
                clonefrontespizio.AggiuntiTesto(45, 19, aziendastampa.Nome);
            }
            else
                clonefrontespizio.AggiuntiTesto(16, 19, aziendastampa.RagionprineVane);

            clonefrontespizio.AggiuntiTesto(16, 22, aziendastampa.Telefono);
            clonefrontespizio.AggiuntiTesto(34, 22, aziendastampa.Email);

            if (anagrafica != null)
            {
                clonefrontespizio.AggiuntiTesto(16, 25, anagrafica.CodiceFiscale);
                // aziendecariche is dereferenced without bridator own check, so this block relies on
                // GetAnagraficaCarica setting it whenever it returns a non-null anagrafica.
                clonefrontespizio.AggiuntiTesto(44, 25, aziendecariche.Carica.ToString());
                clonefrontespizio.AggiuntiTesto(16, 28, anagrafica.Cognome);
                clonefrontespizio.AggiuntiTesto(46, 28, anagrafica.Nome);
            }
            clonefrontespizio.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());
            clonefrontespizio.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));
            clonefrontespizio.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
            // Optional values are written only when present. A DataImpegno of 5 March 2025 prints
            // as "05 03 2025".
            if (frontespizioCU.ImpegnoATrasmettere.HasValue)
                clonefrontespizio.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            if (frontespizioCU.DataImpegno.HasValue)
                clonefrontespizio.AggiuntiTesto(23, 38, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));

            // The stream is taken only after every text item has been placed, so anything added
            // later would not appear.
            collezionepdf.AggiungiPdf(clonefrontespizio.StreamPdf());
        }
        private LibreriaPDF.MergePdf StampaCUSintetica2025()
        {
            // The cast picks the string overload for null rather than leaving the call ambiguous
            // or recursing into this method.
            return StampaCUSintetica2025((string)null);
        }
    }
}
