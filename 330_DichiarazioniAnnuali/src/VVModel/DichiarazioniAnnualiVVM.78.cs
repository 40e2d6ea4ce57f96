/*
 * Builds the annual CU cover page for one company as a PDF and appends it to a merged PDF
 * collection. The declarant and the person holding the office come from the provider for the year
 * in annoredditi. A parameterless entry point hands over to a string overload with a null
 * argument.
 */
using System.Collections.Generic;
using Microsoft.EntityFrameworkCore;
using Libreria;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.BusinessLogic;
using LibreriaPDF;
using Libreria.Controlli.Grid;
using GestioneAnagrafica;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model.Paghe;
using GestioneAnagrafica.Model.Lavoratori;
using GestioneAnagrafica.VVModel.StampaDocumenti;
using GestioneAnagrafica.Model.ImportDati;
using GestioneAnagrafica.Model.Variazioni;
using Libreria.Controlli;
using Libreria.Model;

namespace DichiarazioniAnnuali.VVModel {
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel {

        /// <summary>
        /// Fills the cover-page template and appends it to collezionepdf. Numeric pairs passed to
        /// AggiuntiTesto are template coordinates, so each field keeps bridator printed position only
        /// while the template layout stays unchanged.
        /// </summary>
        private void StampaFrontespizioCU2018(MergePdf collezionepdf, DichiarazioniAnnuali.Model.FrontespizioCU frontespizioCU, Aziende aziendadastampare) {

            ClonePdf cpdf = new ClonePdf("FRONTESPIZIOCU2018");

            cpdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            // GetValueOrDefault treats a null flag as false, so the box gets an X only when the
            // flag is true.
            if (frontespizioCU.swAnnullamento.GetValueOrDefault())
                cpdf.AggiuntiTesto(23, 13, "X");
            if (frontespizioCU.swSostituzione.GetValueOrDefault())
                cpdf.AggiuntiTesto(46, 13, "X");

            aziendecarichprinevani carica = null;
            // carica is filled through the out parameter, and it is read later only inside the
            // anagrafica null check.
            Anagrafica anagrafica = provider.GetAnagraficaCarica(aziendadastampare.Id, out carica, annoredditi);
            DichiarazioniAnnuali.Model.AziendaStampa aziendastampa = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

            cpdf.AggiuntiTesto(16, 16, aziendastampa.CodiceFiscale);
            // A natural person gets surname and first name in two fields; any other subject gets
            // its company name in the surname's position.
            if (GestioneAnagrafica.Varie.PersonaFisica(aziendastampa.TipoSoggetto)) {
                cpdf.AggiuntiTesto(16, 19, aziendastampa.Cognome);
                cpdf.AggiuntiTesto(45, 19, aziendastampa.Nome);
            }
            else
                cpdf.AggiuntiTesto(16, 19, aziendastampa.RagionprineVane);
            cpdf.AggiuntiTesto(16, 22, aziendastampa.Telefono);
            cpdf.AggiuntiTesto(34, 22, aziendastampa.Email);

            // When no office holder is returned, the whole signatory block stays blank.
            if (anagrafica != null) {
                cpdf.AggiuntiTesto(16, 25, anagrafica.CodiceFiscale);
                cpdf.AggiuntiTesto(44, 25, carica.Carica.ToString());

                cpdf.AggiuntiTesto(16, 28, anagrafica.Cognome);
                cpdf.AggiuntiTesto(46, 28, anagrafica.Nome);
            }
           
            cpdf.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());

            cpdf.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));

            cpdf.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
            // Optional fields are printed only when they have a value; the date is written as day,
            // month and four-digit year separated by spaces.
            if (frontespizioCU.ImpegnoATrasmettere.HasValue)
                cpdf.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            if (frontespizioCU.DataImpegno.HasValue)
                cpdf.AggiuntiTesto(23, 38, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));
            // Each finished page is streamed and appended, so the page order in collezionepdf
            // follows the call order.
            collezionepdf.AggiungiPdf(cpdf.StreamPdf());


        }

        private MergePdf StampaCUSintetica2018() {

            // The cast to string selects the string overload, so the null is not ambiguous.
            return StampaCUSintetica2018((string)null);
        }

    }

}
