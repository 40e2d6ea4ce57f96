/*
 * Builds the D records and the closing Z record of the CU telematic file, prints a merged PDF of
 * one recipient's LA rows, and runs a few maintenance actions, alongside the bindable properties
 * these screens use. A D record is built in three steps: intestarigocu writes the record header,
 * infofloppy sets each field by form code "DA", row, column and a type code, and scrivirecord
 * sends recorddati to file770. The two D-record methods differ in the activity code, which in the
 * second depends on the income year, and in the columns used from 23 on. Many property setters
 * have side effects: choosing a company reloads lists or global state, the CU, CUD and 770
 * switches set groups of sub-flags, and AttivitaStampa and DipendenteStampa clear each other.
 */
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using DichiarazioniAnnuali.Model;
using LibreriaPDF;
using Controlli;
using Controlli.Command;
using Main.DataAccess;
using DichiarazioniAnnuali.DataAccess;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region Variabili

        /// <summary>
        /// Raw backing for swFileCU, whose setter raises no change notification.
        /// </summary>
        private bool swfilecu = false;
        private bool swcula = false;

        private bool swculd = false;
        private string stringaacquisizioneld;
        private string stringaacquisizionela;
        /// <summary>
        /// Activities of the print company, loaded by the AziendaStampa setter and used by
        /// StampaSingoloQuadroLA to filter recipients.
        /// </summary>
        private ObservableCollection<Tabelle> listaattivita;
        private Tabelle attivitastampa;
        private DateTime datastampa;
        #endregion

        /// <summary>
        /// Writes one D record for a recipient of company azienda. The declaration number comes
        /// from the 770 header when one is given, otherwise from progressivola. Sets StringaStampa
        /// as a progress message, keeps the recipient's tax code in cfpercipiente, writes the
        /// header through intestarigocu, fills row 1 (withholding agent), row 2 (recipient) and row
        /// 3 (signature), then writes the record with scrivirecord.
        /// </summary>
        private void FileTelematicoCURigoD(Aziende azienda, PercipienteStampa anagraficipercipiente, Ldtestata770 progressivo, int? progressivola, AziendaStampa anagraficaazienda, int progrcert, DateTime? datafirmasostituto, string progrentratel)
        {
            // Example: with a header whose Progressivo is 12, every field below is keyed by 12.
            // With no header, progressivola must have a value, because .Value throws
            // InvalidOperationException on null.
            int progressivodich;
            if (progressivo != null)
                progressivodich = progressivo.Progressivo;
            else
                progressivodich = progressivola.Value;
            StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + anagraficipercipiente.RagionprineVane;

            cfpercipiente = anagraficipercipiente.CodiceFiscale;

            // The confirmation flag is passed only when a 770 header exists. Without a header,
            // null is sent in bridator place.
            if (progrentratel != null)
            {
                if (progressivo != null)
                    intestarigocu("D", azienda.CodiceFiscale, progressivodich, progrcert, progressivo.swConferma, progrentratel);
                else
                    intestarigocu("D", azienda.CodiceFiscale, progressivodich, progrcert, null, progrentratel);
            }
            else
            {
                if (progressivo != null)
                    intestarigocu("D", azienda.CodiceFiscale, progressivodich, progrcert, progressivo.swConferma, null);
                else
                    intestarigocu("D", azienda.CodiceFiscale, progressivodich, progrcert, null, progrentratel);
            }
            // Row 1 describes the withholding agent from anagraficaazienda, column 1 being its tax
            // code with type "CF"; the azienda.CodiceFiscale argument on every call is the key of
            // the record.
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 1, "CF", anagraficaazienda.CodiceFiscale);
            // A natural person fills column 2 with the surname and column 3 with the first name;
            // any other subject puts the business name in column 2 and leaves column 3 unset.
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 2, "AN", anagraficaazienda.Cognome);
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 3, "AN", anagraficaazienda.Nome);
            }
            else
            {
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 2, "AN", anagraficaazienda.RagionprineVane);
            }
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 4, "AN", anagraficaazienda.Comune);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 5, "AN", anagraficaazienda.Provincia);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 6, "AN", anagraficaazienda.Cap);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 7, "AN", anagraficaazienda.Indirizzo);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 8, "AN", anagraficaazienda.Telefono);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 9, "AN", anagraficaazienda.Email);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 10, "AN", anagraficaazienda.CodiceAttivita);
            // Row 2 describes the recipient, starting with the tax code in column 1.
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 1, "CF", anagraficipercipiente.CodiceFiscale);
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficipercipiente.TipoSoggetto))
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 2, "AN", anagraficipercipiente.Cognome);
            else
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 2, "AN", anagraficipercipiente.RagionprineVane);
            // First name and sex are written in columns 3 and 4 whatever the subject type.
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 3, "AN", anagraficipercipiente.Nome);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 4, "AN", anagraficipercipiente.Sesso);
            // A null or empty birth date leaves column 5 unset.
            if (!string.IsNullOrEmpty(anagraficipercipiente.DataNascita))
            {
                // DataNascita is read by position as day-month-year: characters 0–1 are the day,
                // 3–4 the month, 6 onward the year. Example: "05/11/1980" gives day 5, month 11,
                // year 1980. Non-numeric text makes Convert.ToInt16 throw FormatException, and an
                // impossible date makes the DateTime constructor throw
                // ArgumentOutOfRangeException.
                DateTime campo = new DateTime(Convert.ToInt16(anagraficipercipiente.DataNascita.Substring(6)), Convert.ToInt16(anagraficipercipiente.DataNascita.Substring(3, 2)), Convert.ToInt16(anagraficipercipiente.DataNascita.Substring(0, 2)));
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 5, "DT", campo);
            }
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 6, "AN", anagraficipercipiente.ComuneNascita);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 7, "PN", anagraficipercipiente.ProvinciaNascita);
            // With a 770 header, columns 8–10 (special categories, exceptional events,
            // precompiled-return exclusion as type "N1") come from the header. Without one, only
            // column 8 is written, from the recipient's own data.
            if (progressivo != null)
            {
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 8, "AN", progressivo.CategorieParticolari);
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 9, "AN", progressivo.EventiEccezionali);
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 10, "N1", progressivo.swEsclusionePrecompilata);
            }
            else
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 8, "AN", anagraficipercipiente.CategorieParticolari);
            // Columns 20–22 hold the previous-year municipality, province and ISTAT code, and
            // columns 23–25 the same for the following year.
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 20, "AN", anagraficipercipiente.ComuneAnnoPrecedente);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 21, "AN", anagraficipercipiente.ProvAnnoPrecedente);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 22, "AN", anagraficipercipiente.IstatAnnoPrecedente);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 23, "AN", anagraficipercipiente.ComuneAnnoSuccessivo);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 24, "AN", anagraficipercipiente.ProvAnnoSuccessivo);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 25, "AN", anagraficipercipiente.IstatAnnoSuccessivo);
            // The signature date and bridator check box are written together, and only when the date is
            // neither null nor zero.
            if (!FunzioniNumeriche.IsNullOrZero(datafirmasostituto))
            {
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 3, 1, "DT", datafirmasostituto);
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 3, 2, "CB", true);
            }
            // Sends the record assembled in recorddati to file770.
            scrivirecord(file770, recorddati);
        }

        /// <summary>
        /// Same D record as FileTelematicoCURigoD with three differences: the activity code in row
        /// 1 column 10 depends on the income year, row 2 column 23 carries a merger municipality
        /// taken only from the 770 header, and the following-year residence moves to columns 24–26.
        /// </summary>
        private void FileTelematicoCURigoD2018(Aziende azienda, PercipienteStampa anagraficipercipiente, Ldtestata770 progressivo, int? progressivola, AziendaStampa anagraficaazienda, int progrcert, DateTime? datafirmasostituto, string progrentratel)
        {
            // Example: no header and progressivola = 4 gives 4. progressivola must not be null
            // when progressivo is null.
            int progressivodich;
            if (progressivo != null)
                progressivodich = progressivo.Progressivo;
            else
                progressivodich = progressivola.Value;
            StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + anagraficipercipiente.RagionprineVane;

            cfpercipiente = anagraficipercipiente.CodiceFiscale;

            // The confirmation flag is passed only when a 770 header exists. Without a header,
            // null is sent in bridator place.
            if (progrentratel != null)
            {
                if (progressivo != null)
                    intestarigocu("D", azienda.CodiceFiscale, progressivodich, progrcert, progressivo.swConferma, progrentratel);
                else
                    intestarigocu("D", azienda.CodiceFiscale, progressivodich, progrcert, null, progrentratel);
            }
            else
            {
                if (progressivo != null)
                    intestarigocu("D", azienda.CodiceFiscale, progressivodich, progrcert, progressivo.swConferma, null);
                else
                    intestarigocu("D", azienda.CodiceFiscale, progressivodich, progrcert, null, progrentratel);
            }
            // Row 1 follows the same natural-person rule as the earlier method: surname and first
            // name in columns 2 and 3, otherwise the business name in column 2 only.
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 1, "CF", anagraficaazienda.CodiceFiscale);
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 2, "AN", anagraficaazienda.Cognome);
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 3, "AN", anagraficaazienda.Nome);
            }
            else
            {
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 2, "AN", anagraficaazienda.RagionprineVane);
            }
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 4, "AN", anagraficaazienda.Comune);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 5, "AN", anagraficaazienda.Provincia);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 6, "AN", anagraficaazienda.Cap);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 7, "AN", anagraficaazienda.Indirizzo);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 8, "AN", anagraficaazienda.Telefono);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 9, "AN", anagraficaazienda.Email);

            // The year is the header's AnnoRedditi when a header exists, otherwise this
            // view-model's AnnoRedditi. Example: 2025 writes anagraficaazienda.CodiceAttivita,
            // while 2024 or earlier writes the code returned by provider.getAteco07 for the
            // company id.
            if ((progressivo != null ? progressivo.AnnoRedditi : AnnoRedditi) > 2024)
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 10, "AN", anagraficaazienda.CodiceAttivita);
            else
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 1, 10, "AN", provider.getAteco07(azienda.Id));

            
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 1, "CF", anagraficipercipiente.CodiceFiscale);
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficipercipiente.TipoSoggetto))
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 2, "AN", anagraficipercipiente.Cognome);
            else
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 2, "AN", anagraficipercipiente.RagionprineVane);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 3, "AN", anagraficipercipiente.Nome);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 4, "AN", anagraficipercipiente.Sesso);
            // Birth date parsing is the same positional day/month/year reading as in
            // FileTelematicoCURigoD, with the same exceptions on malformed text.
            if (!string.IsNullOrEmpty(anagraficipercipiente.DataNascita))
            {
                DateTime campo = new DateTime(Convert.ToInt16(anagraficipercipiente.DataNascita.Substring(6)), Convert.ToInt16(anagraficipercipiente.DataNascita.Substring(3, 2)), Convert.ToInt16(anagraficipercipiente.DataNascita.Substring(0, 2)));
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 5, "DT", campo);
            }
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 6, "AN", anagraficipercipiente.ComuneNascita);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 7, "PN", anagraficipercipiente.ProvinciaNascita);
            // Without a header, only column 8 is written, from the recipient data; columns 9 and
            // 10 stay unset.
            if (progressivo != null)
            {
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 8, "AN", progressivo.CategorieParticolari);
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 9, "AN", progressivo.EventiEccezionali);
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 10, "N1", progressivo.swEsclusionePrecompilata);
            }
            else
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 8, "AN", anagraficipercipiente.CategorieParticolari);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 20, "AN", anagraficipercipiente.ComuneAnnoPrecedente);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 21, "AN", anagraficipercipiente.ProvAnnoPrecedente);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 22, "AN", anagraficipercipiente.IstatAnnoPrecedente);

            // The merger municipality exists only on the 770 header, so records built from an LA
            // progressive never set column 23.
            if (progressivo != null)
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 23, "AN", progressivo.ComuneFusione);

            // Following-year municipality, province and ISTAT code sit one column later than in
            // FileTelematicoCURigoD, because column 23 is taken.
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 24, "AN", anagraficipercipiente.ComuneAnnoSuccessivo);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 25, "AN", anagraficipercipiente.ProvAnnoSuccessivo);
            infofloppy("DA", azienda.CodiceFiscale, progressivodich, 2, 26, "AN", anagraficipercipiente.IstatAnnoSuccessivo);
            // The signature date and bridator check box are written together, and only when the date is
            // neither null nor zero.
            if (!FunzioniNumeriche.IsNullOrZero(datafirmasostituto))
            {
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 3, 1, "DT", datafirmasostituto);
                infofloppy("DA", azienda.CodiceFiscale, progressivodich, 3, 2, "CB", true);
            }
            scrivirecord(file770, recorddati);
        }



        /// <summary>
        /// Builds one PDF per selected recipient that joins, for each LA detail row, an optional
        /// personal-data page and the LA page for the current income year. It then merges the pages
        /// and opens the file.
        /// </summary>
        private void StampaSingoloQuadroLA()
        {
            // Example path: server S, share D, company code 7, model year 2024 gives
            // \\S\D\StampeExport\Azienda 0007\2024\CUSuddivise, since the "0000" format pads the
            // code to four digits.
            string cartellaoutput = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            cartellaoutput += @"\Azienda " + AziendaCorrente.Codice.ToString("0000");
            cartellaoutput += @"\" + AnnoModello.ToString() + @"\CUSuddivise";

            if (System.IO.Directory.Exists(cartellaoutput) == false)
                System.IO.Directory.CreateDirectory(cartellaoutput);

            // PercipienteCorrente is dereferenced here, so it must be set before this method runs.
            // Its tax code names the output file, e.g. CU plus the code plus ".PDF".
            nomefile = cartellaoutput + @"\CU" + PercipienteCorrente.CodiceFiscale + ".PDF";

            // Output is collected in pdfMerge and written only at the end, by MergeDocs.
            MergePdf pdfMerge = new MergePdf(nomefile);

            ObservableCollection<Latestata770> listapercipienti = new ObservableCollection<Latestata770>();
            ObservableCollection<Ladettaglio770> listatrattenute = new ObservableCollection<Ladettaglio770>();
            // AziendaStampa must also appear in ListaAziende. Otherwise FirstOrDefault returns
            // null and the next line throws when reading Id.
            Aziende aziendadastampare = ListaAziende.FirstOrDefault(w => w.Id == AziendaStampa.Id);
            DichiarazioniAnnuali.Model.AziendaStampa datiaziendastampa = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, AnnoRedditi);
            // The provider fills both out collections, the LA headers (one per recipient) and
            // their detail rows, for the print company and income year.
            provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out listapercipienti, out listatrattenute);
            if (listapercipienti != null && listapercipienti.Count > 0)
            {
                // An unset activity or recipient filter lets every header through. Otherwise a
                // header must match the chosen activity id and recipient id. Recipients are
                // processed in surname order.
                foreach (Latestata770 progressivola in listapercipienti.Where(w => (AttivitaStampa == null || w.SoggAttivita == (AttivitaStampa as Tabelle).Id) && (PercipienteCorrente == null || w.IdAnagrafica == PercipienteCorrente.Id)).OrderBy(w => w.SoggCognome))
                {
                    PercipienteStampa anagraficipercipientestampa = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                    // Detail rows are joined to the header by personal-data id and taken in Rigo
                    // order, so row 1 comes first and the personal-data page is placed before that
                    // recipient's LA pages.
                    foreach (Ladettaglio770 dati in listatrattenute.Where(w => w.SoggIdAnagr == progressivola.IdAnagrafica).OrderBy(w => w.Rigo))
                    {
                        // Only income years 2016 to 2023 add pages. For any other year nothing is
                        // added, so the final check skips the merge and no file is opened.
                        switch (AnnoRedditi)
                        {
                            case 2016:
                                // The personal-data page is added only for the row with Rigo 1. A
                                // recipient whose rows lack Rigo 1 gets LA pages without a
                                // personal-data page.
                                if (dati.Rigo == 1)
                                    pdfMerge.AggiungiPdf(AnagraficaCU(string.Empty, AnnoModello, datiaziendastampa, null, anagraficipercipientestampa));
                                pdfMerge.AggiungiPdf(StampaCULA2016(2016, anagraficipercipientestampa, dati).StreamPdf());
                                break;
                            case 2017:
                                if (dati.Rigo == 1)
                                {
                                    // From 2017 on, the special categories are read by the LA
                                    // header id and stored on the recipient object before its
                                    // personal-data page is built, so that page shows them.
                                    anagraficipercipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    pdfMerge.AggiungiPdf(AnagraficaCU(string.Empty, AnnoModello, datiaziendastampa, null, anagraficipercipientestampa));
                                }
                                // For 2017 the LA page is built with 2016 as bridator year argument.
                                pdfMerge.AggiungiPdf(StampaCULA2017(2016,anagraficipercipientestampa, dati).StreamPdf());
                                break;
                            case 2018:
                                if (dati.Rigo == 1)
                                {
                                    anagraficipercipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    pdfMerge.AggiungiPdf(AnagraficaCU(string.Empty, AnnoModello, datiaziendastampa, null, anagraficipercipientestampa));
                                }
                                pdfMerge.AggiungiPdf(StampaCULA2018(anagraficipercipientestampa, dati).StreamPdf());
                                break;
                            case 2019:
                                if (dati.Rigo == 1)
                                {
                                    anagraficipercipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    pdfMerge.AggiungiPdf(AnagraficaCU(string.Empty, AnnoModello, datiaziendastampa, null, anagraficipercipientestampa));
                                }
                                pdfMerge.AggiungiPdf(StampaCULA2019(anagraficipercipientestampa, dati).StreamPdf());
                                break;
                            case 2020:
                                if (dati.Rigo == 1)
                                {
                                    anagraficipercipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    pdfMerge.AggiungiPdf(AnagraficaCU(string.Empty,AnnoModello, datiaziendastampa, null, anagraficipercipientestampa));
                                }
                                pdfMerge.AggiungiPdf(StampaCULA2020(anagraficipercipientestampa, dati).StreamPdf());
                                break;
                            case 2021:
                                if (dati.Rigo == 1)
                                {
                                    anagraficipercipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    pdfMerge.AggiungiPdf(AnagraficaCU(string.Empty, AnnoModello, datiaziendastampa, null, anagraficipercipientestampa));
                                }
                                pdfMerge.AggiungiPdf(StampaCULA2021(anagraficipercipientestampa, dati).StreamPdf());
                                break;
                            case 2022:
                                if (dati.Rigo == 1)
                                {
                                    anagraficipercipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    // 2022 and 2023 use their own personal-data page builders;
                                    // earlier years share AnagraficaCU.
                                    pdfMerge.AggiungiPdf(AnagraficaCU2022(string.Empty, AnnoModello, datiaziendastampa, null, anagraficipercipientestampa));
                                }
                                pdfMerge.AggiungiPdf(StampaCULA2022(anagraficipercipientestampa, dati).StreamPdf());
                                break;
                            case 2023:
                                if (dati.Rigo == 1)
                                {
                                    anagraficipercipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    pdfMerge.AggiungiPdf(AnagraficaCU2023(string.Empty, AnnoModello, datiaziendastampa, null, anagraficipercipientestampa));
                                }
                                pdfMerge.AggiungiPdf(StampaCULA2023(anagraficipercipientestampa, dati).StreamPdf());
                                break;

                        }
                    }
                }


            }
            // Merges and opens the PDF only when at least one page source was added. An empty
            // selection produces no file.
            if (pdfMerge != null && pdfMerge.GetFileCount() != 0)
            {
                pdfMerge.MergeDocs();
                Libreria.Varie.ProcessStart(nomefile);
            }
        }
        /// <summary>
        /// Writes the closing Z record: "Z", 14 filler positions, then the five totals held in
        /// totb, totc, totd, totg and toth, each as nine zero-padded digits, then a literal nine
        /// zeros. The totals are read as they stand, so this belongs after every counted record has
        /// been written.
        /// </summary>
        private void ChiudiFileTelematicoCU(StreamWriter file770)
        {
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            // Example: totb = 37 appends "000000037". A total above 999,999,999 would append more
            // than nine digits and lengthen the record.
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totc.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            recorddati.Append(totg.ToString("000000000"));
            recorddati.Append(toth.ToString("000000000"));
            recorddati.Append("000000000");
            scrivirecord(file770, recorddati);
        }

        /// <summary>
        /// Asks the provider for a 730 check report. An empty string only shows a message.
        /// Otherwise the text is written to verifica730.txt and opened.
        /// </summary>
        internal void Evidenzia730()
        {
            string stringa = provider.Evidenzia730();
            if (stringa == string.Empty)
                MessageBox.Show("Nessun dato da riacquisire");
            else
            {
                // The relative file name resolves against the process's current directory. Any
                // existing copy is deleted first, so the file holds only the latest report.
                if (File.Exists("verifica730.txt"))
                    File.Delete("verifica730.txt");
                StreamWriter sw = new StreamWriter("verifica730.txt");
                sw.Write(stringa);
                sw.Flush();
                sw.Close();
                Libreria.Varie.ProcessStart("verifica730.txt");
            }
        }
        /// <summary>
        /// Runs the provider acquisition for AziendaAcquisizione and AnnoRedditi. Without a
        /// selected company it shows a warning and returns before touching the provider.
        /// </summary>
        internal void AcquisizionePrivavo()
        {
            if (AziendaAcquisizione == null)
            {
                MessageBox.Show("Impostare l'azienda!");
                return;
            }
            provider.AcquisizionePrivavo(AziendaAcquisizione.Id, AnnoRedditi);
            MessageBox.Show("Acquisizione terminata!");
        }

        public void CorrezioneMesiCarichi23()
        {
            string stringa = provider.CorrezioneMesiCarichi23();
        }

        public bool swFileCU { get { return swfilecu; } set { swfilecu = value; } }
        /// <summary>
        /// Also driven by swCUStampa, which sets it on and off together with the CUD copy flags.
        /// </summary>
        public bool swCULA { get { return swcula; } set { swcula = value; OnPropertyChanged("swCULA"); } }

        public bool swCULD { get { return swculd; } set { swculd = value; OnPropertyChanged("swCULD"); } }

        public string StringaAcquisizioneLD { get { return stringaacquisizioneld; } set { stringaacquisizioneld = value; OnPropertyChanged("StringaAcquisizioneLD"); } }

        public string StringaAcquisizioneLA { get { return stringaacquisizionela; } set { stringaacquisizionela = value; OnPropertyChanged("StringaAcquisizioneLA"); } }
        public ObservableCollection<Tabelle> ListaAttivita { get { return listaattivita; } set { listaattivita = value; OnPropertyChanged("ListaAttivita"); } }
        /// <summary>
        /// Choosing an activity clears the chosen employee, and DipendenteStampa does the reverse.
        /// Setting either to null does not touch the other, so the pair never loops. Example:
        /// setting AttivitaStampa to X sets DipendenteStampa to null, whose setter does nothing
        /// more because the value is null.
        /// </summary>
        public Tabelle AttivitaStampa { get { return attivitastampa; } set { attivitastampa = value; if (value != null) DipendenteStampa = null; OnPropertyChanged("AttivitaStampa"); } }
        public DateTime DataStampa { get { return datastampa; } set { datastampa = value; OnPropertyChanged("DataStampa"); } }

        public PannelloBottoni Pannello { get; set; }
        public DelegateCommand SelezioniAnagraficheCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        private int mesestampa;
        public int MeseStampa
        {
            get { return mesestampa; }
            set { mesestampa = value; OnPropertyChanged("MeseStampa"); }
        }
        private int annostampa;
        public int AnnoStampa
        {
            get { return annostampa; }
            set { annostampa = value; OnPropertyChanged("AnnoStampa"); }
        }

        public ObservableCollection<Aziende> ListaAziende { get; set; }
        private Aziende aziendacorrente;
        /// <summary>
        /// Setting a company updates the global current-company id and name, reloads ListaEstinti
        /// for its id, refreshes users through CambioAziendaProvider, and then notifies both
        /// properties. A null value throws at the first use of Id.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                // The cast to short uses the default unchecked context, so an id above 32767
                // wraps. Example: 40000 becomes -25536.
                InfoGlobali.IdAziendaCorrente = (short)aziendacorrente.Id;
                InfoGlobali.AziendaCorrente = aziendacorrente.RagionprineVane;
                ListaEstinti = provider.GetSoggettiEstinti(aziendacorrente.Id);
                CambioAziendaProvider prov = new CambioAziendaProvider();
                prov.AggiornaUtenti();
                OnPropertyChanged("AziendaCorrente");
                OnPropertyChanged("ListaEstinti");
            }
        }

        public ObservableCollection<Tabelle> TipiStampa { get; set; }
        private Tabelle tipostampa;
        public Tabelle TipoStampa { get { return tipostampa; } set { tipostampa = value; OnPropertyChanged("TipoStampa"); } }

        private int annoredditi;
        /// <summary>
        /// Every change of income year rebuilds the button panel through CreaPannello before change
        /// notification is raised.
        /// </summary>
        public int AnnoRedditi
        {
            get { return annoredditi; }
            set
            {
                annoredditi = value;
                CreaPannello();
                OnPropertyChanged("AnnoRedditi");
            }
        }
        private Aziende aziendaacquisizione;
        /// <summary>
        /// The change is announced first. Then the employee list is reloaded for the new company,
        /// or set to null when the company is cleared.
        /// </summary>
        public Aziende AziendaAcquisizione
        {
            get { return aziendaacquisizione; }
            set
            {
                aziendaacquisizione = value;
                OnPropertyChanged("AziendaAcquisizione");
                if (aziendaacquisizione == null)
                    ListaDipendenti = null;
                else
                    ListaDipendenti = provider.GetDipendenti(aziendaacquisizione.Id);
            }
        }
        private Aziende aziendastampa;
        /// <summary>
        /// Clearing the company assigns listaattivita directly rather than through ListaAttivita.
        /// </summary>
        public Aziende AziendaStampa
        {
            get { return aziendastampa; }
            set
            {
                aziendastampa = value;
                OnPropertyChanged("AziendaStampa");
                // A selected print company reloads both bridator activities and bridator employees.
                if (aziendastampa == null)
                {
                    ListaDipendentiStampa = null;
                    listaattivita = null;
                }
                else
                {
                    ListaAttivita = provider.GetListaAttivita(aziendastampa.Id);
                    ListaDipendentiStampa = provider.GetDipendenti(aziendastampa.Id);
                }

            }
        }
        private Aziende aziendaquadra;
        public Aziende AziendaQuadra
        {
            get { return aziendaquadra; }
            set
            {
                aziendaquadra = value; OnPropertyChanged("AziendaQuadra");

            }
        }

        private ObservableCollection<Dipendente> listadipendenti;
        public ObservableCollection<Dipendente> ListaDipendenti { get { return listadipendenti; } set { listadipendenti = value; OnPropertyChanged("ListaDipendenti"); } }

        private ObservableCollection<Dipendente> listadipendentistampa;
        public ObservableCollection<Dipendente> ListaDipendentiStampa { get { return listadipendentistampa; } set { listadipendentistampa = value; OnPropertyChanged("ListaDipendentiStampa"); } }

        private Dipendente dipendenteacquisizione;
        public Dipendente DipendenteAcquisizione { get { return dipendenteacquisizione; } set { dipendenteacquisizione = value; OnPropertyChanged("DipendenteAcquisizione"); } }
        private Dipendente dipendentestampa;
        /// <summary>
        /// See AttivitaStampa: the two print filters clear each other, and only a non-null value
        /// clears the other.
        /// </summary>
        public Dipendente DipendenteStampa { get { return dipendentestampa; } set { dipendentestampa = value; if (value != null) AttivitaStampa = null; OnPropertyChanged("DipendenteStampa"); } }
        private bool swld;
        public bool swLD { get { return swld; } set { swld = value; OnPropertyChanged("swLD"); } }
        private bool swintegrativild;
        public bool swIntegrativiLD { get { return swintegrativild; } set { swintegrativild = value; OnPropertyChanged("swIntegrativiLD"); } }
        private bool swrecuperointeressi;
        public bool swRecuperoInteressi { get { return swrecuperointeressi; } set { swrecuperointeressi = value; OnPropertyChanged("swRecuperoInteressi"); } }
        private bool swla;
        public bool swLA { get { return swla; } set { swla = value; OnPropertyChanged("swLA"); } }
        private bool swst;
        public bool swST { get { return swst; } set { swst = value; OnPropertyChanged("swST"); } }
        private bool swcc2012;
        public bool swCC2012 { get { return swcc2012; } set { swcc2012 = value; OnPropertyChanged("swCC2012"); } }
        private string stringaacquisizione;
        public string StringaAcquisizione { get { return stringaacquisizione; } set { stringaacquisizione = value; OnPropertyChanged("StringaAcquisizione"); } }

        private string stringastampa;
        public string StringaStampa { get { return stringastampa; } set { stringastampa = value; OnPropertyChanged("StringaStampa"); } }


        public ObservableCollection<Tabelle> OrdinamentiStampe { get; set; }

        private Tabelle ordinestampaaziende;
        public Tabelle OrdineStampaAziende
        {
            get { return ordinestampaaziende; }
            set { ordinestampaaziende = value; OnPropertyChanged("OrdineStampaAziende"); }
        }

        private bool swcudstampa;
        /// <summary>
        /// Turning CUD printing off clears all five CUD sub-flags. Turning it on sets only the
        /// original, copy and employer-copy flags, leaving the 8-per-mille and front/back flags
        /// unchanged.
        /// </summary>
        public bool swCUDStampa
        {
            get { return swcudstampa; }
            set
            {
                swcudstampa = value;
                if (!swcudstampa)
                {
                    swOriginaleCUD = false;
                    swCopiaCUD = false;
                    swCopiaDatoreCUD = false;
                    sw8PermilleCUD = false;
                    swFronteRetroCUD = false;

                }
                else
                {
                    swOriginaleCUD = true;
                    swCopiaCUD = true;
                    swCopiaDatoreCUD = true;
                }
                OnPropertyChanged("swCUDStampa");
            }
        }
        private bool swcustampa;
        /// <summary>
        /// Same cascade as swCUDStampa, with swCULA also following the switch: cleared when off,
        /// set when on.
        /// </summary>
        public bool swCUStampa
        {
            get { return swcustampa; }
            set
            {
                swcustampa = value;
                if (!swcustampa)
                {
                    swOriginaleCUD = false;
                    swCopiaCUD = false;
                    swCopiaDatoreCUD = false;
                    sw8PermilleCUD = false;
                    swFronteRetroCUD = false;
                    swCULA = false;
                }
                else
                {
                    swOriginaleCUD = true;
                    swCopiaCUD = true;
                    swCopiaDatoreCUD = true;
                    swCULA = true;
                }
                OnPropertyChanged("swCUStampa");
            }
        }

        private Visibility swcudvisible;
        public Visibility swCUDVisible { get { return swcudvisible; } set { swcudvisible = value; OnPropertyChanged("swCUDVisible"); } }
        private Visibility swcuvisible;
        public Visibility swCUVisible { get { return swcuvisible; } set { swcuvisible = value; OnPropertyChanged("swCUVisible"); } }

        private bool sw770stampa;
        /// <summary>
        /// Every 770 sub-flag follows the new value except swStampaFrontespizio, which is set to
        /// true whether the switch goes on or off.
        /// </summary>
        public bool sw770Stampa
        {
            get { return sw770stampa; }
            set
            {
                sw770stampa = value;
                swOriginale770 = value;
                swCopia770 = value;
                swCopiaContribuente770 = value;
                swStampaFrontespizio = true;
                swStampaLD = value;
                swStampaLA = value;
                swStampaST = value;
                swStampaSV = value;
                swStampaSX = value;
                swStampaSS = value;
                swStampaSY = value;
                OnPropertyChanged("sw770Stampa");
            }
        }
        private bool sworiginalecud;
        public bool swOriginaleCUD { get { return sworiginalecud; } set { sworiginalecud = value; OnPropertyChanged("swOriginaleCUD"); } }
        private bool sworiginale770;
        public bool swOriginale770 { get { return sworiginale770; } set { sworiginale770 = value; OnPropertyChanged("swOriginale770"); } }
        private bool swcopiacud;
        public bool swCopiaCUD { get { return swcopiacud; } set { swcopiacud = value; OnPropertyChanged("swCopiaCUD"); } }
        private bool swcopia770;
        public bool swCopia770 { get { return swcopia770; } set { swcopia770 = value; OnPropertyChanged("swCopia770"); } }
    }
}
