using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using LibreriaMagazzino.Model;
using Main;

namespace LibreriaStampe.DocumentiMagazzino
{
    /// <summary>
    /// The standard print of warehouse documents (ControlloPersonalizzazioni "DocumentiMagazzino",
    /// "StampaDocumento"): the pages that LibreriaMagazzino.StampaDocumenti.StampaDocumento builds,
    /// one report a print model (TipoDocumento), previewed, printed or written as PDF as the pages ask.
    /// </summary>
    public static class Metodi
    {
        public static void StampaDocumento(ObservableCollection<DocumentiMagazzinoReport> listadocumenti)
        {
            foreach (List<DocumentiMagazzinoReport> pagine in Raggruppa(listadocumenti))
            {
                DocumentiMagazzinoReport primo = pagine[0];
                ElsatixRepo st = new ElsatixRepo("LibreriaStampe", pagine, "DocumentiMagazzino." + primo.TipoDocumento.Trim() + ".rdlc");
                st.swImmagineEsterna = true;
                st.NumeroCopie = (short)Math.Max(1, primo.NumeroCopie);
                if (primo.swStampaPdf)
                    st.StampaDirettaPDF(NomeFilePdf(primo));
                else if (primo.swStampaDiretta)
                    st.StampaDiretta(primo.swStampaDirettaDialog);
                else
                    st.ShowDialog();
            }
        }

        /// <summary>
        /// The voucher of a counter sale (ControlloPersonalizzazioni "DocumentiMagazzino",
        /// "BuonoCustom"): its lines, with number, date and total as parameters, printed at once on
        /// the printer named on the receipt (the dialog asks for one where none is found).
        /// </summary>
        public static void BuonoCustom(LibreriaModelStampe.Model.RegistratoreCassa buono)
        {
            if (buono?.ListaArticoli == null || buono.ListaArticoli.Count == 0) return;
            List<ParametriReport> parametri = new List<ParametriReport>
            {
                new ParametriReport { Nome = "NumeroDocumento", Valore = buono.NumeroDocumento ?? string.Empty },
                new ParametriReport { Nome = "DataDocumento", Valore = buono.DataDocumento?.ToShortDateString() ?? string.Empty },
                new ParametriReport { Nome = "TotaleDocumento", Valore = buono.TotaleDocumento.ToString("0.00") }
            };
            ElsatixRepo st = new ElsatixRepo("LibreriaStampe", buono.ListaArticoli, "BuonoCustom.rdlc", parametri);
            st.NumeroCopie = (short)Math.Max(1, buono.NumeroCopie ?? 1);
            st.StampaDiretta(buono.NomeStampante, false);
        }

        /// <summary>
        /// Consecutive pages of one print model go together; written as PDF, each document is its
        /// own file.
        /// </summary>
        private static List<List<DocumentiMagazzinoReport>> Raggruppa(IEnumerable<DocumentiMagazzinoReport> listadocumenti)
        {
            List<List<DocumentiMagazzinoReport>> gruppi = new List<List<DocumentiMagazzinoReport>>();
            string chiaveprecedente = null;
            foreach (DocumentiMagazzinoReport pagina in listadocumenti)
            {
                string chiave = pagina.TipoDocumento;
                if (pagina.swStampaPdf) chiave += "|" + pagina.NumeroDocumento + "|" + pagina.DataDocumento.ToShortDateString();
                if (gruppi.Count == 0 || chiave != chiaveprecedente) gruppi.Add(new List<DocumentiMagazzinoReport>());
                gruppi[gruppi.Count - 1].Add(pagina);
                chiaveprecedente = chiave;
            }
            return gruppi;
        }

        /// <summary>
        /// StampeExport\Azienda 0003\2024\FT12A.PDF for the model FT, number "12/A": the file that
        /// the e-mail of the documents attaches.
        /// </summary>
        private static string NomeFilePdf(DocumentiMagazzinoReport primo)
        {
            return ElsatixRepo.CartellaExport("Azienda " + primo.CodiceAzienda.ToString("0000") + "\\" + primo.DataDocumento.Year.ToString("0000"))
                + "\\" + primo.TipoDocumento.Trim() + (primo.NumeroDocumento ?? string.Empty).Trim().Replace("/", "") + ".PDF";
        }
    }
}
