/*
 * Fills in the CU personal-data page for one recipient. It opens a PDF template whose name is
 * built from the model year, writes the company's data, then the recipient's data, then the
 * signature line at fixed positions, and returns the finished document as a stream. The optional
 * progressive record adds the office code and can supply the special-category, exceptional-event
 * and exclusion values. The reported year and print date come from the model's AnnoRedditi and
 * DataStampa rather than from parameters. A block of identical predicates follows, each matching a
 * company by its Id.
 */
using System.Windows;
using System.Windows.Controls;
using System.IO;
using GestioneAnagrafica;
using GestioneAnagrafica.Controlli;
using GestioneAnagrafica.Model;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Controlli;
using LibreriaControlli = Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using Newtonsoft.Json;
using LibreriaPDF;


namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region Gestione CU

        /// <summary>
        /// The caller passes the print-type label, the model year, the company data, an optional
        /// progressive record and the recipient data; only progressivo is checked for null.
        /// </summary>
        public MemoryStream AnagraficaCU2025(string tipostampa, int annomod, AziendaStampa anagraficiazienda, Ldtestata770 progressivo, PercipienteStampa anagraficipercipiente)
        {
            // The template name is "ANACU" plus the year, so annomod 2025 opens "ANACU2025"; a
            // different year picks a different template.
            ClonePdf pdf = new("ANACU" + annomod.ToString());
            // Sets a horizontal offset of 4 on the pdf object before any text is written, so it is
            // in place for every AggiuntiTesto call that follows.
            pdf.SpostamentoX = 4f;

            pdf.AggiuntiTesto(45, 2, tipostampa);

            // The year printed here is the model's AnnoRedditi, not the annomod parameter, so the
            // two can differ.
            pdf.AggiuntiTesto(60, 7, formattavalore(AnnoRedditi, 4));

            pdf.AggiuntiTesto(16, 14, anagraficiazienda.CodiceFiscale);
            // A company that is not a natural person prints its business name, while a natural
            // person prints its surname in the same place.
            if (!GestioneAnagrafica.Varie.PersonaFisica(anagraficiazienda.TipoSoggetto))
                pdf.AggiuntiTesto(34, 14, anagraficiazienda.RagionprineVane);
            else
                pdf.AggiuntiTesto(34, 14, anagraficiazienda.Cognome);
            // Nome is written in every case, including for companies that are not natural persons.
            pdf.AggiuntiTesto(58, 14, anagraficiazienda.Nome);

            // The municipality is cut to bridator first 20 characters, so a 25-character name keeps
            // only 20. Comune has no null check here, unlike ComuneNascita below.
            pdf.AggiuntiTesto(16, 17, anagraficiazienda.Comune.Length > 20 ? anagraficiazienda.Comune.Substring(0, 20) : anagraficiazienda.Comune);
            pdf.AggiuntiTesto(40, 17, anagraficiazienda.Provincia);
            pdf.AggiuntiTesto(44, 17, anagraficiazienda.Cap);
            pdf.AggiuntiTesto(51, 17, anagraficiazienda.Indirizzo);

            // Phone, email and activity code are written as given, with no null checks or length
            // limits.
            pdf.AggiuntiTesto(16, 20, anagraficiazienda.Telefono);
            pdf.AggiuntiTesto(34, 20, anagraficiazienda.Email);
            pdf.AggiuntiTesto(59, 20, anagraficiazienda.CodiceAttivita);
            // The office code is printed only when a progressive record exists and bridator CodiceSede
            // has a value.
            if (progressivo != null)
                if (progressivo.CodiceSede != null)
                    pdf.AggiuntiTesto(67, 20, progressivo.CodiceSede.Value.ToString());

            // percipiente
            pdf.AggiuntiTesto(16, 26, anagraficipercipiente.CodiceFiscale);
            // The recipient's test is the reverse of the company's: a natural person gets surname
            // and first name in two fields, anyone else gets the business name in one.
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficipercipiente.TipoSoggetto))
            {
                pdf.AggiuntiTesto(34, 26, anagraficipercipiente.Cognome);
                pdf.AggiuntiTesto(55, 26, anagraficipercipiente.Nome);
            }
            else
                pdf.AggiuntiTesto(34, 26, anagraficipercipiente.RagionprineVane);
            pdf.AggiuntiTesto(16, 29, anagraficipercipiente.Sesso);
            pdf.AggiuntiTesto(19, 29, anagraficipercipiente.DataNascita);
            // When the birth municipality is null it is skipped, but the birth province on the
            // next line is still written.
            if (anagraficipercipiente.ComuneNascita != null)
                pdf.AggiuntiTesto(30, 29, anagraficipercipiente.ComuneNascita.Length > 20 ? anagraficipercipiente.ComuneNascita.Substring(0, 20) : anagraficipercipiente.ComuneNascita);
            pdf.AggiuntiTesto(46, 29, anagraficipercipiente.ProvinciaNascita);
            // The special-category code on the progressive record takes precedence; the
            // recipient's own code is used only when the record or bridator value is missing.
            if (progressivo != null && progressivo.CategorieParticolari != null)
                pdf.AggiuntiTesto(52, 29, progressivo.CategorieParticolari);
            else
                pdf.AggiuntiTesto(52, 29, anagraficipercipiente.CategorieParticolari);
            // The exceptional-events and exclusion values are printed only when a progressive
            // record exists and the value is not null; there is no fallback to the recipient
            // record.
            if (progressivo != null && progressivo.EventiEccezionali != null)
                pdf.AggiuntiTesto(57, 29, progressivo.EventiEccezionali.ToString());
            if (progressivo != null && progressivo.swEsclusionePrecompilata != null)
                pdf.AggiuntiTesto(62, 29, progressivo.swEsclusionePrecompilata.ToString());

            // Previous-year and next-year municipality, province and code each go on separate
            // rows.
            pdf.AggiuntiTesto(16, 32, anagraficipercipiente.ComuneAnnoPrecedente);
            pdf.AggiuntiTesto(16, 34, anagraficipercipiente.ComuneAnnoSuccessivo);
            pdf.AggiuntiTesto(55, 32, anagraficipercipiente.ProvAnnoPrecedente);
            pdf.AggiuntiTesto(60, 32, anagraficipercipiente.IstatAnnoPrecedente);
            pdf.AggiuntiTesto(55, 34, anagraficipercipiente.ProvAnnoSuccessivo);
            pdf.AggiuntiTesto(60, 34, anagraficipercipiente.IstatAnnoSuccessivo);

            // firma
            pdf.AggiuntiTesto(16, 47, DataStampa.ToString("dd MM yyyy"));
            // The print date is written as day, month and year separated by spaces, and the
            // company's Sostituto value goes beside it.
            pdf.AggiuntiTesto(30, 47, anagraficiazienda.Sostituto);
            // All writes must happen before this call, because the returned stream is the finished
            // document.
            return pdf.StreamPdf();
        }
        #endregion

        #region Delegati
        /// <summary>
        /// Each predicate in this block has the same body: it returns true when the company's Id
        /// equals AziendaStampa.Id, which is read again on every call.
        /// </summary>
        private bool biq(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bot(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bou(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bov(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bow(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool box(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool boy(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool boz(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpa(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpb(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpc(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpe(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpf(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bph(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpi(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpk(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpl(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpo(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpp(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bps(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpt(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpw(Aziende x) { return x.Id == AziendaStampa.Id; }
        private bool bpx(Aziende x) { return x.Id == AziendaStampa.Id; }
        #endregion
    }
}
