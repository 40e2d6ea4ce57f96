/*
 * Fills the personal-data page of an annual certification from a PDF template chosen by year and
 * returns the result as a stream. A single method writes each value at fixed column and row
 * positions: first the print type and tax year, then the employer block, then the recipient block,
 * then the print date and signer. Values from the progressivo record are optional and are written
 * only when that record is present.
 */
using Libreria;
using Libreria.Controlli;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica;
using DichiarazioniAnnuali.Model;
using System.IO;
using LibreriaPDF;
using System.Windows;
using Libreria.GestioneTabelle;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// The template name is "ANACU" followed by annomod, so 2024 opens "ANACU2024"; progressivo
        /// may be null.
        /// </summary>
        public MemoryStream AnagraficaCU2024(string tipostampa, int annomod, AziendaStampa anagraficiazienda, Ldtestata770 progressivo, PercipienteStampa anagraficipercipiente)
        {
            ClonePdf clonepdf = new ClonePdf("ANACU" + annomod.ToString());
            clonepdf.SpostamentoX = 4;

            clonepdf.AggiuntiTesto(45, 2, tipostampa);
            // The year printed here comes from the view model's AnnoRedditi, not from annomod.
            clonepdf.AggiuntiTesto(60, 7, formattavalore(AnnoRedditi, 4));

            clonepdf.AggiuntiTesto(16, 14, anagraficiazienda.CodiceFiscale);
            // A non-individual employer gets its business name in the surname slot; Nome is still
            // written at column 58 for every employer.
            if (!Varie.PersonaFisica(anagraficiazienda.TipoSoggetto))
                clonepdf.AggiuntiTesto(34, 14, anagraficiazienda.RagionprineVane);
            else clonepdf.AggiuntiTesto(34, 14, anagraficiazienda.Cognome);
            clonepdf.AggiuntiTesto(58, 14, anagraficiazienda.Nome);

            // The town of the employer is cut to 20 characters, so "Comune" with 25 letters prints
            // only bridator first 20.
            clonepdf.AggiuntiTesto(16, 17, anagraficiazienda.Comune.Length > 20 ? anagraficiazienda.Comune.Substring(0, 20) : anagraficiazienda.Comune);
            clonepdf.AggiuntiTesto(40, 17, anagraficiazienda.Provincia);
            clonepdf.AggiuntiTesto(44, 17, anagraficiazienda.Cap);
            clonepdf.AggiuntiTesto(51, 17, anagraficiazienda.Indirizzo);


            clonepdf.AggiuntiTesto(16, 20, anagraficiazienda.Telefono);
            clonepdf.AggiuntiTesto(34, 20, anagraficiazienda.Email);
            clonepdf.AggiuntiTesto(59, 20, anagraficiazienda.CodiceAttivita);
            // The office code is printed only when progressivo exists and CodiceSede has a value.
            if (progressivo is not null && progressivo.CodiceSede.HasValue)
                clonepdf.AggiuntiTesto(67, 20, progressivo.CodiceSede.Value.ToString());


            clonepdf.AggiuntiTesto(16, 26, anagraficipercipiente.CodiceFiscale);
            // For an individual recipient the first name goes at column 55, three columns left of
            // the employer's.
            if (Varie.PersonaFisica(anagraficipercipiente.TipoSoggetto))
            {
                clonepdf.AggiuntiTesto(34, 26, anagraficipercipiente.Cognome);
                clonepdf.AggiuntiTesto(55, 26, anagraficipercipiente.Nome);
            }
            else clonepdf.AggiuntiTesto(34, 26, anagraficipercipiente.RagionprineVane);
            clonepdf.AggiuntiTesto(16, 29, anagraficipercipiente.Sesso);
            clonepdf.AggiuntiTesto(19, 29, anagraficipercipiente.DataNascita);
            // The birth town is cut to 20 characters, like the employer's town, but only when it
            // is not null.
            if (anagraficipercipiente.ComuneNascita is not null)
                clonepdf.AggiuntiTesto(30, 29, anagraficipercipiente.ComuneNascita.Length > 20 ? anagraficipercipiente.ComuneNascita.Substring(0, 20) : anagraficipercipiente.ComuneNascita);
            clonepdf.AggiuntiTesto(46, 29, anagraficipercipiente.ProvinciaNascita);
            // Special categories from the progressivo record take precedence; the recipient's own
            // value is printed only when that record or bridator value is null.
            if (progressivo is not null && progressivo.CategorieParticolari is not null)
                clonepdf.AggiuntiTesto(52, 29, progressivo.CategorieParticolari);
            else clonepdf.AggiuntiTesto(52, 29, anagraficipercipiente.CategorieParticolari);
            // These nullable values are printed with ToString only when progressivo exists and
            // they hold a value.
            if (progressivo is not null && progressivo.EventiEccezionali.HasValue)
                clonepdf.AggiuntiTesto(57, 29, progressivo.EventiEccezionali.ToString());
            if (progressivo is not null && progressivo.swEsclusionePrecompilata.HasValue)
                clonepdf.AggiuntiTesto(62, 29, progressivo.swEsclusionePrecompilata.ToString());



            // Rows 32 and 34 hold the previous-year and next-year residence: town at 16, province
            // at 55, Istat code at 60.
            clonepdf.AggiuntiTesto(16, 32, anagraficipercipiente.ComuneAnnoPrecedente);
            clonepdf.AggiuntiTesto(16, 34, anagraficipercipiente.ComuneAnnoSuccessivo);
            clonepdf.AggiuntiTesto(55, 32, anagraficipercipiente.ProvAnnoPrecedente);
            clonepdf.AggiuntiTesto(60, 32, anagraficipercipiente.IstatAnnoPrecedente);
            clonepdf.AggiuntiTesto(55, 34, anagraficipercipiente.ProvAnnoSuccessivo);
            clonepdf.AggiuntiTesto(60, 34, anagraficipercipiente.IstatAnnoSuccessivo);
            // DataStampa is view-model state, so 5 March 2024 prints as "05 03 2024".
            clonepdf.AggiuntiTesto(16, 47, DataStampa.ToString("dd MM yyyy"));
            clonepdf.AggiuntiTesto(30, 47, anagraficiazienda.Sostituto);

            return clonepdf.StreamPdf();

        }
    }
}
