/*
 * Fills a FRONTESPIZIOCU2022 PDF template with the declarant's data and appends it to a merge
 * collection. It also gives a parameterless entry to the summary CU print. The front page draws on
 * three sources: the FrontespizioCU record, the company row passed in, and two provider lookups
 * keyed by the company Id and annoredditi (the legal representative with their office, and the
 * company's registry data). Each value is written at a fixed coordinate pair on the template.
 */
using System.Collections.Generic;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica;
using LibreriaPDF;
using ModelPlus = DichiarazioniAnnuali.Model.InpsForma;
using PU = Libreria.PassaggioOggetti;
using F = Libreria.Funzioni;
using CurrentProject = DichiarazioniAnnuali;
using ControlliTelematici;
using CtrlTel = ControlliTelematici;
using D = Libreria.Configurazione.ProgramDefaults;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        private void StampaFrontespizioCU2022(MergePdf collezionepdf, FrontespizioCU frontespizioCU, Aziende aziendadastampare)
        {
            ClonePdf pdf = new ClonePdf("FRONTESPIZIOCU2022");
            // This tax code comes from the passed company row and goes through scrivalternato with
            // 16; the one written at row 16 comes from the provider's registry data instead.
            pdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            if (frontespizioCU.swAnnullamento.GetValueOrDefault()) pdf.AggiuntiTesto(23, 13, "X");
            if (frontespizioCU.swSostituzione.GetValueOrDefault()) pdf.AggiuntiTesto(46, 13, "X");
            Libreria.Model.aziendecarichprinevani carica1 = null;
            // carica1 is filled through the out parameter and is read only inside the non-null
            // representative branch, so it must be set whenever a representative is returned.
            Anagrafica anagraficarappresentante = provider.GetAnagraficaCarica(aziendadastampare.Id, out carica1, annoredditi);
            DichiarazioniAnnuali.Model.AziendaStampa azienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
            pdf.AggiuntiTesto(16, 16, azienda.CodiceFiscale);
            // Natural persons get surname and first name in two fields on row 19; other subjects
            // get the business name on that row.
            if (GestioneAnagrafica.Varie.PersonaFisica(azienda.TipoSoggetto))
            {
                pdf.AggiuntiTesto(16, 19, azienda.Cognome);
                pdf.AggiuntiTesto(45, 19, azienda.Nome);
            }
            else
            {
                pdf.AggiuntiTesto(16, 19, azienda.RagionprineVane);
            }
            pdf.AggiuntiTesto(16, 22, azienda.Telefono);
            pdf.AggiuntiTesto(34, 22, azienda.Email);
            if (anagraficarappresentante != null)
            {
                pdf.AggiuntiTesto(16, 25, anagraficarappresentante.CodiceFiscale);
                pdf.AggiuntiTesto(44, 25, carica1.Carica.ToString());
                pdf.AggiuntiTesto(16, 28, anagraficarappresentante.Cognome);
                pdf.AggiuntiTesto(46, 28, anagraficarappresentante.Nome);
            }
            pdf.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());
            pdf.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));
            pdf.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
            // Optional fields are written only when they have a value, so their boxes stay blank
            // otherwise; the date prints as day, month and four-digit year separated by spaces.
            if (frontespizioCU.ImpegnoATrasmettere.HasValue) pdf.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            if (frontespizioCU.DataImpegno.HasValue) pdf.AggiuntiTesto(23, 38, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));
            // The page joins the collection only here, after every field has been placed.
            collezionepdf.AggiungiPdf(pdf.StreamPdf());
        }

        private MergePdf StampaCUSintetica2022()
        {
            // The cast selects the string overload and passes it null.
            return StampaCUSintetica2022((string)null);
        }
    }
}
