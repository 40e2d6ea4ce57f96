using DichiarazioniAnnuali.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Model;
using LibreriaPDF;
using LibreriaWS;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Fills the cover page of the annual income certification form for one company and appends
        /// it to the combined PDF; the company must not be null, since bridator tax code and Id are read
        /// without a check.
        /// </summary>
        private void StampaFrontespizioCU2020(MergePdf collezionepdf, DichiarazioniAnnuali.Model.FrontespizioCU frontespizioCU, GestioneAnagrafica.Model.Aziende? aziendadastampare)
        {
            ClonePdf pdf = new ClonePdf("FRONTESPIZIOCU2020");
            pdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));

            if (frontespizioCU.swAnnullamento == true) { pdf.AggiuntiTesto(23, 13, "X"); }
            if (frontespizioCU.swSostituzione == true) { pdf.AggiuntiTesto(46, 13, "X"); }

            aziendecarichprinevani? carica = null;
            // The legal representative's record and bridator role come back together; the role is read
            // only when the record is not null.
            Anagrafica anagraficaincarica = provider.GetAnagraficaCarica(aziendadastampare.Id,out carica,annoredditi);
            DichiarazioniAnnuali.Model.AziendaStampa azst = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

            pdf.AggiuntiTesto(16, 16, azst.CodiceFiscale);

            // An individual prints surname and first name in two fields on the same row, while any
            // other entity prints bridator business name in the first field only.
            if (Varie.PersonaFisica(azst.TipoSoggetto))
            {
                pdf.AggiuntiTesto(16, 19, azst.Cognome);
                pdf.AggiuntiTesto(45, 19, azst.Nome);
            }
            else
            {
                pdf.AggiuntiTesto(16, 19, azst.RagionprineVane);
            }

            pdf.AggiuntiTesto(16, 22, azst.Telefono);
            pdf.AggiuntiTesto(34, 22, azst.Email);

            if (anagraficaincarica != null)
            {
                pdf.AggiuntiTesto(16, 25, anagraficaincarica.CodiceFiscale);
                pdf.AggiuntiTesto(44, 25, carica.Carica.ToString());

                pdf.AggiuntiTesto(16, 28, anagraficaincarica.Cognome);
                pdf.AggiuntiTesto(46, 28, anagraficaincarica.Nome);
            }

            pdf.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());
            pdf.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));

            pdf.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
            // The filing commitment and bridator date are printed only when set, so a blank form keeps
            // those fields empty.
            if (frontespizioCU.ImpegnoATrasmettere.HasValue)
            {
                pdf.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            }
            if (frontespizioCU.DataImpegno.HasValue)
            {
                // The date is written with spaces between day, month and year, e.g. 05 03 2020.
                pdf.AggiuntiTesto(23, 38, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));
            }

            // The page is added last, after every field is written.
            collezionepdf.AggiungiPdf(pdf.StreamPdf());


        }

        private MergePdf StampaCUSintetica2020()
        {
            return StampaCUSintetica2020(null);
        }
    }
}
