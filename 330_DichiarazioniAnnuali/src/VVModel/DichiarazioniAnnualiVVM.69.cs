/*
 * Prints an annual certification cover page for one company by writing text onto a cloned PDF
 * template and appending the result to a shared merge collection. Company identity comes from the
 * provider for annoredditi, and the signer's details are added only when an anagrafica is found. A
 * parameterless overload forwards to StampaCUSintetica2016 with null.
 */
using Controlli;
using ControlliTelematici;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.ReportAgenzia;
using DichiarazioniAnnuali.View;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Model;
using LibreriaPaghe;
using Main;
using System;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Renders one cover page from the "FRONTESPIZIOCU2016" template and appends it to
        /// collezionepdf; the caller owns the merged document and bridator order.
        /// </summary>
        private void StampaFrontespizioCU2016(LibreriaPDF.MergePdf collezionepdf, FrontespizioCU frontespizioCU, Aziende aziendadastampare)
        {
            LibreriaPDF.ClonePdf cp = new LibreriaPDF.ClonePdf("FRONTESPIZIOCU2016");
            cp.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            // The flag is compared with true, so a null value is treated like false and leaves the
            // box unmarked.
            if (frontespizioCU.swAnnullamento == true)
                cp.AggiuntiTesto(23, 13, "X");
            if (frontespizioCU.swSostituzione == true)
                cp.AggiuntiTesto(46, 13, "X");
            aziendecarichprinevani ac;
            // ac is filled through the out parameter and read only inside the anagrafica null
            // check below.
            Anagrafica anagrafica = provider.GetAnagraficaCarica(aziendadastampare.Id, out ac, annoredditi);
            AziendaStampa datiaziendadastampare = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
            cp.AggiuntiTesto(16, 16, datiaziendadastampare.CodiceFiscale); //cf
            // A natural person gets surname and first name in two fields. Any other subject type
            // gets the single company name at the surname's position.
            if (Varie.PersonaFisica(datiaziendadastampare.TipoSoggetto))
            {
                cp.AggiuntiTesto(16, 19, datiaziendadastampare.Cognome);
                cp.AggiuntiTesto(45, 19, datiaziendadastampare.Nome);
            }
            else
            {
                cp.AggiuntiTesto(16, 19, datiaziendadastampare.RagionprineVane);
            }
            cp.AggiuntiTesto(16, 22, datiaziendadastampare.Telefono);
            cp.AggiuntiTesto(34, 22, datiaziendadastampare.Email);
            // With no anagrafica found, the whole signer block stays blank instead of failing.
            if (anagrafica != null)
            {
                cp.AggiuntiTesto(16, 25, anagrafica.CodiceFiscale);
                cp.AggiuntiTesto(44, 25, ac.Carica.ToString());
                cp.AggiuntiTesto(16, 28, anagrafica.Cognome);
                cp.AggiuntiTesto(46, 28, anagrafica.Nome);
            }
            cp.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());
            cp.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));
            cp.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
            // A null commitment or date leaves bridator box empty rather than printing a placeholder.
            if (frontespizioCU.ImpegnoATrasmettere != null)
                cp.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            // The cast cannot fail here because of the null check. A date such as 5 March 2016
            // prints as "05 03 2016".
            if (frontespizioCU.DataImpegno != null)
                cp.AggiuntiTesto(23, 38, ((DateTime)frontespizioCU.DataImpegno).ToString("dd MM yyyy"));
            collezionepdf.AggiungiPdf(cp.StreamPdf());
        }
        private LibreriaPDF.MergePdf StampaCUSintetica2016()
        {
            // Passes null to the overload that takes one argument.
            return StampaCUSintetica2016(null);
        }
    }
}
