/*
 * Builds one personal-data page of the annual certification as a PDF. It clones the template for
 * the form year and writes each value as text at a fixed column and row. The values come from
 * three sources: the withholding agent's data, the recipient's data and the optional progressivo
 * record. The class member AnnoRedditi gives the income year and DataStampa gives the print date.
 * The filled page is returned as a stream.
 */
using System.IO;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Fills one personal-data page; progressivo may be null, in which case bridator optional boxes
        /// stay blank and CategorieParticolari falls back to the recipient's own value.
        /// </summary>
        public MemoryStream AnagraficaCU2023(string tipostampa, int annomod, DichiarazioniAnnuali.Model.AziendaStampa anagraficiazienda, DichiarazioniAnnuali.Model.Ldtestata770 progressivo, PercipienteStampa anagraficipercipiente)
        {
            // The template is picked by form year, so a year with no "ANACU" template of bridator own
            // fails here rather than printing on another layout.
            LibreriaPDF.ClonePdf cd = new LibreriaPDF.ClonePdf("ANACU" + annomod.ToString());
            // This is set before any text is placed. In each AggiuntiTesto call below, the first
            // number is the column and the second is the row: fields on one line share the row, as
            // with (16,14) and (34,14).
            cd.SpostamentoX = 4;
            cd.AggiuntiTesto(45, 2, tipostampa);
            // The income year comes from the shared AnnoRedditi member, not from annomod, so the
            // two may differ.
            cd.AggiuntiTesto(60, 7, formattavalore(AnnoRedditi, 4));
            cd.AggiuntiTesto(16, 14, anagraficiazienda.CodiceFiscale);
            // When the agent is not a physical person, RagionprineVane goes into the surname box.
            // Nome is still written at (58,14) either way.
            if (!Varie.PersonaFisica(anagraficiazienda.TipoSoggetto))
                cd.AggiuntiTesto(34, 14, anagraficiazienda.RagionprineVane);
            else
                cd.AggiuntiTesto(34, 14, anagraficiazienda.Cognome);
            cd.AggiuntiTesto(58, 14, anagraficiazienda.Nome);
            // Town names are cut to 20 characters to fit the box, e.g. a 25-character name keeps
            // bridator first 20; Comune is read without a null check, unlike ComuneNascita below.
            cd.AggiuntiTesto(16, 17, anagraficiazienda.Comune.Length > 20 ? anagraficiazienda.Comune.Substring(0, 20) : anagraficiazienda.Comune);
            cd.AggiuntiTesto(40, 17, anagraficiazienda.Provincia);
            cd.AggiuntiTesto(44, 17, anagraficiazienda.Cap);
            cd.AggiuntiTesto(51, 17, anagraficiazienda.Indirizzo);
            cd.AggiuntiTesto(16, 20, anagraficiazienda.Telefono);
            cd.AggiuntiTesto(34, 20, anagraficiazienda.Email);
            cd.AggiuntiTesto(59, 20, anagraficiazienda.CodiceAttivita);
            // This box is filled only when there is a progressivo with a CodiceSede value.
            // Otherwise it stays blank.
            if (progressivo is not null && progressivo.CodiceSede.HasValue)
                cd.AggiuntiTesto(67, 20, progressivo.CodiceSede.Value.ToString());
            cd.AggiuntiTesto(16, 26, anagraficipercipiente.CodiceFiscale);
            // For a recipient who is not a physical person, only RagionprineVane is written, and
            // the box at (55,26) stays empty.
            if (Varie.PersonaFisica(anagraficipercipiente.TipoSoggetto))
            {
                cd.AggiuntiTesto(34, 26, anagraficipercipiente.Cognome);
                cd.AggiuntiTesto(55, 26, anagraficipercipiente.Nome);
            }
            else
            {
                cd.AggiuntiTesto(34, 26, anagraficipercipiente.RagionprineVane);
            }
            cd.AggiuntiTesto(16, 29, anagraficipercipiente.Sesso);
            cd.AggiuntiTesto(19, 29, anagraficipercipiente.DataNascita);
            if (anagraficipercipiente.ComuneNascita is not null)
                cd.AggiuntiTesto(30, 29, anagraficipercipiente.ComuneNascita.Length > 20 ? anagraficipercipiente.ComuneNascita.Substring(0, 20) : anagraficipercipiente.ComuneNascita);
            cd.AggiuntiTesto(46, 29, anagraficipercipiente.ProvinciaNascita);
            if (progressivo is not null && progressivo.CategorieParticolari is not null)
                cd.AggiuntiTesto(52, 29, progressivo.CategorieParticolari);
            else
                cd.AggiuntiTesto(52, 29, anagraficipercipiente.CategorieParticolari);
            // Even with a progressivo, these two boxes stay blank when their nullable value is
            // unset.
            if (progressivo is not null && progressivo.EventiEccezionali.HasValue)
                cd.AggiuntiTesto(57, 29, progressivo.EventiEccezionali.ToString());
            if (progressivo is not null && progressivo.swEsclusionePrecompilata.HasValue)
                cd.AggiuntiTesto(62, 29, progressivo.swEsclusionePrecompilata.ToString());
            // Row 32 holds the previous year's residence and row 34 the following year's. Column
            // 16 is the town, 55 the province and 60 the ISTAT code.
            cd.AggiuntiTesto(16, 32, anagraficipercipiente.ComuneAnnoPrecedente);
            cd.AggiuntiTesto(16, 34, anagraficipercipiente.ComuneAnnoSuccessivo);
            cd.AggiuntiTesto(55, 32, anagraficipercipiente.ProvAnnoPrecedente);
            cd.AggiuntiTesto(60, 32, anagraficipercipiente.IstatAnnoPrecedente);
            cd.AggiuntiTesto(55, 34, anagraficipercipiente.ProvAnnoSuccessivo);
            cd.AggiuntiTesto(60, 34, anagraficipercipiente.IstatAnnoSuccessivo);
            // The date prints as two-digit day and month and four-digit year, separated by spaces.
            cd.AggiuntiTesto(16, 47, DataStampa.ToString("dd MM yyyy"));
            cd.AggiuntiTesto(30, 47, anagraficiazienda.Sostituto);
            // The filled page is returned as a MemoryStream for the caller to save or merge.
            return cd.StreamPdf();

        }
    }
}
