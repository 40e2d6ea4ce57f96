/*
 * Holds the state for annual declaration work and runs its actions: printing LA detail rows onto
 * PDF form pages, checking a generated file with the local Entratel program, reconciliation
 * reports, file imports and opening sub-pages. The three stampaLA methods differ only in form
 * layout. Each takes one header and its detail rows and appends one filled page per row to the
 * MergePdf it is given, with the template picked by AnnoModello. Pages are opened on the ListaUC
 * stack through InfoPage with this instance as context, and Pannello is hidden while they show;
 * esciquadri shows it again. CtrEntratel and CtrEntratelCU need nomefile to name an existing file,
 * and AnnoRedditi drives the checks, the reconciliation and the CU import.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Collections;
using System.Windows;
using System.Windows.Controls;
using System.IO;
using System.Xml.Linq;
using Controlli;
using Controlli.Telematici;
using Main;
using DichiarazioniAnnuali.DataAccess;
using GestioneAnagrafica.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using System.Windows.Documents;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    /// <summary>
    /// Pages opened by Quadrature and TrasferimentoGarlalor receive this instance from
    /// InfoPage.VediPage. That lets them share the switches, years and AziendaQuadra set here.
    /// </summary>
    public class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Data access used for the estinto fiscal code lookup, the reconciliation queries and both
        /// imports.
        /// </summary>
        private DichiarazioniAnnualiProvider provider;
        /// <summary>
        /// Stack of open pages, handed to InfoPage when opening a page and when leaving one.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public MergePdf Pdf770;
        /// <summary>
        /// Output writer that chiudifile flushes and closes, so it must be open when chiudifile
        /// runs.
        /// </summary>
        private StreamWriter file770;
        /// <summary>
        /// Full path of the file that CtrEntratel and CtrEntratelCU move into the Entratel
        /// documents folder and check.
        /// </summary>
        private string nomefile;
        public PannelloBottoni Pannello { get; set; }
        /// <summary>
        /// Income year. It is passed to the Entratel check and the CU import, it sets whether
        /// Quadra offers tribute mode (2015 and later), and it heads the reconciliation report.
        /// </summary>
        public int AnnoRedditi { get; set; }
        public Aziende AziendaQuadra { get; set; }
        public UserControl QuadroAttivo { get; set; }
        public bool swItalLD { get; set; }
        public bool swItalLA { get; set; }
        public bool swItalST { get; set; }
        public bool swItalSX { get; set; }
        public String PrgGarlaLor { get; set; }
        public String ArcGarlaLor { get; set; }
        public bool swItalStampa { get; set; }
        /// <summary>
        /// Model year used only to build the PDF template name, e.g. 2014 gives "QUADROLA2014".
        /// </summary>
        public int AnnoModello { get; set; }

        /// <summary>
        /// Layout of the oldest form version. The parameter Pdf770 hides the field of the same
        /// name, so pages go to the merger passed in, not to the field.
        /// </summary>
        private void stampaLA2013(MergePdf Pdf770, Latestata770 progressivo, ObservableCollection<Ladettaglio770> dettagli, Aziende aziendadastampare, PercipienteStampa anagraficipercipiente)
        {
            if (progressivo == null)
                return;
            // Only rows whose IdTestata matches this header belong to bridator pages. With no matching
            // rows, no page is added.
            foreach (Ladettaglio770 dett in dettagli.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
            {
                // A fresh copy of the template is filled for each row, so header and payee data
                // are written again on every page.
                ClonePdf Pdfprogressivo = new ClonePdf("QUADROLA" + AnnoModello.ToString());
                Pdfprogressivo.AggiuntiTesto(24, 10, scrivalternato(progressivo.Progressivo.ToString(), 8));
                Pdfprogressivo.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // The estinto fiscal code is fetched from the provider only when the row has an
                // IdEstinto, so rows without one leave that box blank.
                if (dett.IdEstinto.HasValue)
                    Pdfprogressivo.AggiuntiTesto(55, 13, provider.GetCodiceFiscaleEstinto(dett.IdEstinto));
                Pdfprogressivo.AggiuntiTesto(17, 16, anagraficipercipiente.CodiceFiscale);
                // A non-empty Cognome marks a natural person, whose surname and first name go in
                // two boxes. Otherwise the single RagionprineVane value fills the surname
                // position.
                if (!String.IsNullOrEmpty(anagraficipercipiente.Cognome))
                {
                    Pdfprogressivo.AggiuntiTesto(34, 16, anagraficipercipiente.Cognome);
                    Pdfprogressivo.AggiuntiTesto(56, 16, anagraficipercipiente.Nome);
                }
                else
                    Pdfprogressivo.AggiuntiTesto(34, 16, anagraficipercipiente.RagionprineVane);
                Pdfprogressivo.AggiuntiTesto(17, 19, anagraficipercipiente.Sesso);
                Pdfprogressivo.AggiuntiTesto(21, 19, anagraficipercipiente.DataNascita);
                Pdfprogressivo.AggiuntiTesto(34, 19, anagraficipercipiente.ComuneNascita);
                Pdfprogressivo.AggiuntiTesto(67, 19, anagraficipercipiente.ProvinciaNascita);
                Pdfprogressivo.AggiuntiTesto(17, 22, anagraficipercipiente.ComuneAnnoRedditi);
                Pdfprogressivo.AggiuntiTesto(60, 22, anagraficipercipiente.ProvAnnoRedditi);
                // The CodiceRegione box is filled only for rows whose Causale is exactly "N". Any
                // other causale, including null, leaves it empty.
                if (dett.Causale == "N")
                    Pdfprogressivo.AggiuntiTesto(65, 22, anagraficipercipiente.CodiceRegione);
                Pdfprogressivo.AggiuntiTesto(17, 25, anagraficipercipiente.Indirizzo);
                Pdfprogressivo.AggiuntiTesto(17, 34, dett.Causale);
                Pdfprogressivo.AggiuntiTesto(21, 34, formattavalore(dett.Anno, 4));
                Pdfprogressivo.AggiuntiTesto(28, 34, formattavalore(dett.swAnticipazione));
                Pdfprogressivo.AggiuntiTesto(41, 34, formattavalore(dett.AmmontareLordo, 10));
                Pdfprogressivo.AggiuntiTesto(59, 34, formattavalore(dett.SommeNonSoggette, 10));
                // Codice uses width 1 while amounts use width 10. Keep these widths, because each
                // field is sized to bridator box on the form.
                Pdfprogressivo.AggiuntiTesto(17, 37, formattavalore(dett.Codice, 1));
                Pdfprogressivo.AggiuntiTesto(23, 37, formattavalore(dett.AltreNonSoggette, 10));
                Pdfprogressivo.AggiuntiTesto(41, 37, formattavalore(dett.Imponibile, 10));
                Pdfprogressivo.AggiuntiTesto(59, 37, formattavalore(dett.RitenuteAcconto, 10));
                Pdfprogressivo.AggiuntiTesto(23, 40, formattavalore(dett.RitenuteImposta, 10));
                Pdfprogressivo.AggiuntiTesto(41, 40, formattavalore(dett.RitenuteSospese, 10));
                Pdfprogressivo.AggiuntiTesto(59, 40, formattavalore(dett.AddizionaleRegionaleAcconto, 10));
                Pdfprogressivo.AggiuntiTesto(23, 43, formattavalore(dett.AddizionaleRegionaleImposta, 10));
                Pdfprogressivo.AggiuntiTesto(41, 43, formattavalore(dett.AddizionaleRegionaleSospesa, 10));
                Pdfprogressivo.AggiuntiTesto(59, 43, formattavalore(dett.ImponibileAnniPrecedenti, 10));
                Pdfprogressivo.AggiuntiTesto(23, 46, formattavalore(dett.RitenuteAnniPrecedenti, 10));
                Pdfprogressivo.AggiuntiTesto(41, 46, formattavalore(dett.ContributiSoggettoErogante, 10));
                Pdfprogressivo.AggiuntiTesto(59, 46, formattavalore(dett.ContributiPercipiente, 10));
                Pdfprogressivo.AggiuntiTesto(23, 49, formattavalore(dett.SpeseRimborsate, 10));
                Pdfprogressivo.AggiuntiTesto(41, 49, formattavalore(dett.RitenuteRimborsate, 10));
                Pdfprogressivo.AggiuntiTesto(17, 52, formattavalore(dett.SommePreFallimento, 10));
                Pdfprogressivo.AggiuntiTesto(39, 52, formattavalore(dett.SommeCuratore, 10));
                Pdfprogressivo.AggiuntiTesto(17, 55, dett.CausaleAltro);
                Pdfprogressivo.AggiuntiTesto(38, 55, dett.CodiceFiscaleAltro);
                Pdfprogressivo.AggiuntiTesto(59, 55, formattavalore(dett.ImponibileAltro, 10));
                Pdfprogressivo.AggiuntiTesto(17, 58, formattavalore(dett.RitenuteAccontoAltro, 10));
                Pdfprogressivo.AggiuntiTesto(39, 58, formattavalore(dett.RitenuteImpostaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(59, 58, formattavalore(dett.RitenuteSospeseAltro, 10));
                Pdfprogressivo.AggiuntiTesto(17, 61, formattavalore(dett.AddizionaleRegionaleAccontoAltro, 10));
                Pdfprogressivo.AggiuntiTesto(39, 61, formattavalore(dett.AddizionaleRegionaleImpostaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(59, 61, formattavalore(dett.AddizionaleRegionaleSospesaAltro, 10));
                // The filled page is appended to the merger straight away, so pages come out in
                // Rigo order.
                Pdf770.AggiungiPdf(Pdfprogressivo.StreamPdf());
            }
        }

        /// <summary>
        /// Same flow as stampaLA2013, with a different form layout.
        /// </summary>
        private void stampaLA2014(MergePdf Pdf770, Latestata770 progressivo, ObservableCollection<Ladettaglio770> dettagli, Aziende aziendadastampare, PercipienteStampa anagraficipercipiente)
        {
            if (progressivo == null)
                return;
            // Rows are matched to the header by IdTestata and printed in ascending Rigo order. If
            // no row matches, nothing is appended.
            foreach (Ladettaglio770 dett in dettagli.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
            {
                ClonePdf Pdfprogressivo = new ClonePdf("QUADROLA" + AnnoModello.ToString());
                Pdfprogressivo.AggiuntiTesto(24, 10, scrivalternato(progressivo.Progressivo.ToString(), 8));
                Pdfprogressivo.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                if (dett.IdEstinto.HasValue)
                    Pdfprogressivo.AggiuntiTesto(55, 13, provider.GetCodiceFiscaleEstinto(dett.IdEstinto));
                Pdfprogressivo.AggiuntiTesto(17, 16, anagraficipercipiente.CodiceFiscale);
                if (!String.IsNullOrEmpty(anagraficipercipiente.Cognome))
                {
                    Pdfprogressivo.AggiuntiTesto(34, 16, anagraficipercipiente.Cognome);
                    Pdfprogressivo.AggiuntiTesto(56, 16, anagraficipercipiente.Nome);
                }
                else
                    Pdfprogressivo.AggiuntiTesto(34, 16, anagraficipercipiente.RagionprineVane);
                Pdfprogressivo.AggiuntiTesto(17, 19, anagraficipercipiente.Sesso);
                Pdfprogressivo.AggiuntiTesto(21, 19, anagraficipercipiente.DataNascita);
                Pdfprogressivo.AggiuntiTesto(34, 19, anagraficipercipiente.ComuneNascita);
                Pdfprogressivo.AggiuntiTesto(67, 19, anagraficipercipiente.ProvinciaNascita);
                Pdfprogressivo.AggiuntiTesto(17, 22, anagraficipercipiente.ComuneAnnoRedditi);
                // In this layout the residence province moves left to column 54, which frees
                // columns 60 and 65 for the region and municipality codes below.
                Pdfprogressivo.AggiuntiTesto(54, 22, anagraficipercipiente.ProvAnnoRedditi);
                // For causale "N" this version writes both the region code and
                // CodiceComuneRedditi. The 2013 layout wrote only the region code.
                if (dett.Causale == "N")
                {
                    Pdfprogressivo.AggiuntiTesto(60, 22, anagraficipercipiente.CodiceRegione);
                    Pdfprogressivo.AggiuntiTesto(65, 22, anagraficipercipiente.CodiceComuneRedditi);
                }
                Pdfprogressivo.AggiuntiTesto(17, 25, anagraficipercipiente.Indirizzo);
                // A null swErede counts as false, so the "X" is printed only when the flag is
                // explicitly true.
                if (progressivo.swErede.GetValueOrDefault())
                    Pdfprogressivo.AggiuntiTesto(61, 25, "X");
                // EventiEccezionali is printed as its plain ToString value, and only when it is
                // set.
                if (progressivo.EventiEccezionali.HasValue)
                    Pdfprogressivo.AggiuntiTesto(67, 25, progressivo.EventiEccezionali.Value.ToString());
                Pdfprogressivo.AggiuntiTesto(17, 34, dett.Causale);
                Pdfprogressivo.AggiuntiTesto(21, 34, formattavalore(dett.Anno, 4));
                Pdfprogressivo.AggiuntiTesto(28, 34, formattavalore(dett.swAnticipazione));
                Pdfprogressivo.AggiuntiTesto(41, 34, formattavalore(dett.AmmontareLordo, 10));
                Pdfprogressivo.AggiuntiTesto(59, 34, formattavalore(dett.SommeNonSoggette, 10));
                Pdfprogressivo.AggiuntiTesto(17, 37, formattavalore(dett.Codice, 1));
                Pdfprogressivo.AggiuntiTesto(23, 37, formattavalore(dett.AltreNonSoggette, 10));
                Pdfprogressivo.AggiuntiTesto(41, 37, formattavalore(dett.Imponibile, 10));
                Pdfprogressivo.AggiuntiTesto(59, 37, formattavalore(dett.RitenuteAcconto, 10));
                Pdfprogressivo.AggiuntiTesto(23, 40, formattavalore(dett.RitenuteImposta, 10));
                Pdfprogressivo.AggiuntiTesto(41, 40, formattavalore(dett.RitenuteSospese, 10));
                Pdfprogressivo.AggiuntiTesto(59, 40, formattavalore(dett.AddizionaleRegionaleAcconto, 10));
                Pdfprogressivo.AggiuntiTesto(23, 43, formattavalore(dett.AddizionaleRegionaleImposta, 10));
                Pdfprogressivo.AggiuntiTesto(41, 43, formattavalore(dett.AddizionaleRegionaleSospesa, 10));
                // The municipal surcharge fields take the three slots right after the regional
                // ones. This pushes every later field three rows down compared with stampaLA2013
                // (e.g. SpeseRimborsate moves from row 49 to 52).
                Pdfprogressivo.AggiuntiTesto(59, 43, formattavalore(dett.AddizionaleComunaleAcconto, 10));
                Pdfprogressivo.AggiuntiTesto(23, 46, formattavalore(dett.AddizionaleComunaleImposta, 10));
                Pdfprogressivo.AggiuntiTesto(41, 46, formattavalore(dett.AddizionaleComunaleSospesa, 10));
                Pdfprogressivo.AggiuntiTesto(59, 46, formattavalore(dett.ImponibileAnniPrecedenti, 10));
                Pdfprogressivo.AggiuntiTesto(23, 49, formattavalore(dett.RitenuteAnniPrecedenti, 10));
                Pdfprogressivo.AggiuntiTesto(41, 49, formattavalore(dett.ContributiSoggettoErogante, 10));
                Pdfprogressivo.AggiuntiTesto(59, 49, formattavalore(dett.ContributiPercipiente, 10));
                Pdfprogressivo.AggiuntiTesto(23, 52, formattavalore(dett.SpeseRimborsate, 10));
                Pdfprogressivo.AggiuntiTesto(41, 52, formattavalore(dett.RitenuteRimborsate, 10));
                Pdfprogressivo.AggiuntiTesto(17, 55, formattavalore(dett.SommePreFallimento, 10));
                Pdfprogressivo.AggiuntiTesto(39, 55, formattavalore(dett.SommeCuratore, 10));
                Pdfprogressivo.AggiuntiTesto(17, 58, dett.CausaleAltro);
                Pdfprogressivo.AggiuntiTesto(38, 58, dett.CodiceFiscaleAltro);
                Pdfprogressivo.AggiuntiTesto(59, 58, formattavalore(dett.ImponibileAltro, 10));
                Pdfprogressivo.AggiuntiTesto(17, 61, formattavalore(dett.RitenuteAccontoAltro, 10));
                Pdfprogressivo.AggiuntiTesto(39, 61, formattavalore(dett.RitenuteImpostaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(59, 61, formattavalore(dett.RitenuteSospeseAltro, 10));
                Pdfprogressivo.AggiuntiTesto(17, 64, formattavalore(dett.AddizionaleRegionaleAccontoAltro, 10));
                Pdfprogressivo.AggiuntiTesto(39, 64, formattavalore(dett.AddizionaleRegionaleImpostaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(59, 64, formattavalore(dett.AddizionaleRegionaleSospesaAltro, 10));
                // The extra row 67 holds the municipal surcharges for the "Altro" block, which
                // 2013 does not have.
                Pdfprogressivo.AggiuntiTesto(17, 67, formattavalore(dett.AddizionaleComunaleAccontoAltro, 10));
                Pdfprogressivo.AggiuntiTesto(39, 67, formattavalore(dett.AddizionaleComunaleImpostaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(59, 67, formattavalore(dett.AddizionaleComunaleSospesaAltro, 10));
                Pdf770.AggiungiPdf(Pdfprogressivo.StreamPdf());
            }
        }

        /// <summary>
        /// Same flow again, with the layout of the newest form version.
        /// </summary>
        private void stampaLA2015(MergePdf Pdf770, Latestata770 progressivo, ObservableCollection<Ladettaglio770> dettagli, Aziende aziendadastampare, PercipienteStampa anagraficipercipiente)
        {
            if (progressivo == null)
                return;
            foreach (Ladettaglio770 dett in dettagli.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
            {
                ClonePdf Pdfprogressivo = new ClonePdf("QUADROLA" + AnnoModello.ToString());
                Pdfprogressivo.AggiuntiTesto(24, 10, scrivalternato(progressivo.Progressivo.ToString(), 8));
                Pdfprogressivo.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // In this layout the estinto code and the payee block sit higher: the estinto code
                // on row 12, name data on row 14, birth data on row 17.
                if (dett.IdEstinto.HasValue)
                    Pdfprogressivo.AggiuntiTesto(55, 12, provider.GetCodiceFiscaleEstinto(dett.IdEstinto));
                Pdfprogressivo.AggiuntiTesto(17, 14, anagraficipercipiente.CodiceFiscale);
                if (!String.IsNullOrEmpty(anagraficipercipiente.Cognome))
                {
                    Pdfprogressivo.AggiuntiTesto(34, 14, anagraficipercipiente.Cognome);
                    Pdfprogressivo.AggiuntiTesto(56, 14, anagraficipercipiente.Nome);
                }
                else
                    Pdfprogressivo.AggiuntiTesto(34, 14, anagraficipercipiente.RagionprineVane);
                Pdfprogressivo.AggiuntiTesto(17, 17, anagraficipercipiente.Sesso);
                Pdfprogressivo.AggiuntiTesto(19, 17, anagraficipercipiente.DataNascita);
                Pdfprogressivo.AggiuntiTesto(31, 17, anagraficipercipiente.ComuneNascita);
                Pdfprogressivo.AggiuntiTesto(47, 17, anagraficipercipiente.ProvinciaNascita);
                // In this version the exceptional-events code moves up to row 17 beside the birth
                // data.
                if (progressivo.EventiEccezionali.HasValue)
                    Pdfprogressivo.AggiuntiTesto(74, 17, progressivo.EventiEccezionali.Value.ToString());
                Pdfprogressivo.AggiuntiTesto(17, 20, anagraficipercipiente.ComuneAnnoRedditi);
                Pdfprogressivo.AggiuntiTesto(60, 20, anagraficipercipiente.ProvAnnoRedditi);
                // IstatAnnoRedditi is written at column 66 for every row, whatever the causale.
                Pdfprogressivo.AggiuntiTesto(66, 20, anagraficipercipiente.IstatAnnoRedditi);
                // For causale "N" the region and municipality codes are written at columns 60 and
                // 65 of row 20, the same row that already holds the province and ISTAT values.
                if (dett.Causale == "N")
                {
                    Pdfprogressivo.AggiuntiTesto(60, 20, anagraficipercipiente.CodiceRegione);
                    Pdfprogressivo.AggiuntiTesto(65, 20, anagraficipercipiente.CodiceComuneRedditi);
                }
                // The causale is written on row 31, while the other values of its line start on
                // row 34.
                Pdfprogressivo.AggiuntiTesto(17, 31, dett.Causale);
                Pdfprogressivo.AggiuntiTesto(21, 34, formattavalore(dett.Anno, 4));
                Pdfprogressivo.AggiuntiTesto(29, 34, formattavalore(dett.swAnticipazione));
                Pdfprogressivo.AggiuntiTesto(41, 34, formattavalore(dett.AmmontareLordo, 10));
                Pdfprogressivo.AggiuntiTesto(59, 34, formattavalore(dett.SommeNonSoggette, 10));
                Pdfprogressivo.AggiuntiTesto(17, 37, formattavalore(dett.Codice, 1));
                Pdfprogressivo.AggiuntiTesto(23, 37, formattavalore(dett.AltreNonSoggette, 10));
                Pdfprogressivo.AggiuntiTesto(41, 37, formattavalore(dett.Imponibile, 10));
                Pdfprogressivo.AggiuntiTesto(59, 37, formattavalore(dett.RitenuteAcconto, 10));
                Pdfprogressivo.AggiuntiTesto(23, 40, formattavalore(dett.RitenuteImposta, 10));
                Pdfprogressivo.AggiuntiTesto(41, 40, formattavalore(dett.RitenuteSospese, 10));
                Pdfprogressivo.AggiuntiTesto(59, 40, formattavalore(dett.AddizionaleRegionaleAcconto, 10));
                Pdfprogressivo.AggiuntiTesto(23, 43, formattavalore(dett.AddizionaleRegionaleImposta, 10));
                Pdfprogressivo.AggiuntiTesto(41, 43, formattavalore(dett.AddizionaleRegionaleSospesa, 10));
                Pdfprogressivo.AggiuntiTesto(59, 43, formattavalore(dett.AddizionaleComunaleAcconto, 10));
                Pdfprogressivo.AggiuntiTesto(23, 46, formattavalore(dett.AddizionaleComunaleImposta, 10));
                Pdfprogressivo.AggiuntiTesto(41, 46, formattavalore(dett.AddizionaleComunaleSospesa, 10));
                Pdfprogressivo.AggiuntiTesto(59, 46, formattavalore(dett.ImponibileAnniPrecedenti, 10));
                Pdfprogressivo.AggiuntiTesto(23, 49, formattavalore(dett.RitenuteAnniPrecedenti, 10));
                Pdfprogressivo.AggiuntiTesto(41, 49, formattavalore(dett.ContributiSoggettoErogante, 10));
                Pdfprogressivo.AggiuntiTesto(59, 49, formattavalore(dett.ContributiPercipiente, 10));
                Pdfprogressivo.AggiuntiTesto(23, 52, formattavalore(dett.SpeseRimborsate, 10));
                Pdfprogressivo.AggiuntiTesto(41, 52, formattavalore(dett.RitenuteRimborsate, 10));
                Pdfprogressivo.AggiuntiTesto(23, 55, formattavalore(dett.SommePreFallimento, 10));
                Pdfprogressivo.AggiuntiTesto(39, 55, formattavalore(dett.SommeCuratore, 10));
                // The "Altro" block uses rows 57 to 63, two rows apart instead of three.
                Pdfprogressivo.AggiuntiTesto(17, 57, dett.CausaleAltro);
                Pdfprogressivo.AggiuntiTesto(40, 57, dett.CodiceFiscaleAltro);
                Pdfprogressivo.AggiuntiTesto(59, 57, formattavalore(dett.ImponibileAltro, 10));
                Pdfprogressivo.AggiuntiTesto(23, 59, formattavalore(dett.RitenuteAccontoAltro, 10));
                Pdfprogressivo.AggiuntiTesto(39, 59, formattavalore(dett.RitenuteImpostaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(59, 59, formattavalore(dett.RitenuteSospeseAltro, 10));
                Pdfprogressivo.AggiuntiTesto(23, 61, formattavalore(dett.AddizionaleRegionaleAccontoAltro, 10));
                Pdfprogressivo.AggiuntiTesto(39, 61, formattavalore(dett.AddizionaleRegionaleImpostaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(59, 61, formattavalore(dett.AddizionaleRegionaleSospesaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(23, 63, formattavalore(dett.AddizionaleComunaleAccontoAltro, 10));
                Pdfprogressivo.AggiuntiTesto(39, 63, formattavalore(dett.AddizionaleComunaleImpostaAltro, 10));
                Pdfprogressivo.AggiuntiTesto(59, 63, formattavalore(dett.AddizionaleComunaleSospesaAltro, 10));
                Pdf770.AggiungiPdf(Pdfprogressivo.StreamPdf());
            }
        }

        /// <summary>
        /// Leaves the current page and restores the button panel that Quadrature and
        /// TrasferimentoGarlalor hide. Clearing BottoneAttivo means no button stays marked as
        /// active.
        /// </summary>
        private void esciquadri()
        {
            InfoPage.EsciPage(ListaUC);
            Pannello.BottoneAttivo = "";
            Pannello.Visibility = System.Windows.Visibility.Visible;
        }

        /// <summary>
        /// Moves keyboard focus into the active page. QuadroAttivo must expose a public property
        /// named ToFocus that holds a Controlli.TextBox. If the property is missing or holds
        /// another type, a null is dereferenced and the call throws.
        /// </summary>
        private void daifocus()
        {
            Controlli.TextBox temp = QuadroAttivo.GetType().GetProperty("ToFocus").GetValue(QuadroAttivo, null) as Controlli.TextBox;
            temp.Focus();
        }

        /// <summary>
        /// The Flush comes before the Close, so buffered text is written before the writer is
        /// released.
        /// </summary>
        public void chiudifile()
        {
            file770.Flush();
            file770.Close();
        }

        /// <summary>
        /// Sends the file named by nomefile to the Entratel checker under the "77S" type and opens
        /// the resulting report.
        /// </summary>
        public void CtrEntratel()
        {
            FileInfo filedacontrollare = new FileInfo(nomefile);
            // A FileInfo built from a path is never null, so the real outcome depends on the move
            // below succeeding.
            if (filedacontrollare != null)
            {
                // A file of the same name already in the documents folder is deleted first, so the
                // move can take its place.
                if (File.Exists(@"C:\Entratel\documenti\" + filedacontrollare.Name))
                    File.Delete(@"C:\Entratel\documenti\" + filedacontrollare.Name);
                // After MoveTo, the FileInfo points at the new location, so FullName passed to the
                // checker is the moved copy.
                filedacontrollare.MoveTo(@"C:\Entratel\documenti\" + filedacontrollare.Name);
                // A non-null result from Controllo means the check could be started. Null falls
                // through to the "cannot check directly" message.
                if (Entratel.Controllo("77S", AnnoRedditi, filedacontrollare.FullName) != null)
                {
                    // The report name is the file name with bridator last three characters replaced by
                    // "wri". For example, "ABC123.txt" becomes "ABC123.wri" in the esito folder.
                    // This assumes a three-character extension.
                    String nomeesito = @"c:\entratel\documenti\esito\" + filedacontrollare.Name.Remove(filedacontrollare.Name.Length - 3) + "wri";
                    if (!File.Exists(nomeesito))
                    {
                        // If the checker left no named report, bridator temporary output is used
                        // instead.
                        FileInfo esito = new FileInfo(@"c:\entratel\prog\temp_esito.txt");
                        if (esito.Exists)
                        {
                            FileInfo controlla = new FileInfo(@"C:\Entratel\documenti\" + filedacontrollare.Name);
                            // The temporary output is accepted only if it was written after the
                            // checked file, so a leftover report from an earlier run is not shown
                            // as this file's result. Windows paths ignore case, so "C:\Entratel"
                            // and "c:\entratel" name the same folder.
                            if (esito.LastWriteTime > controlla.LastWriteTime)
                                esito.MoveTo(nomeesito);
                        }
                    }
                    // The report is opened only if it now exists, either left by the checker or
                    // moved in from the temporary output. Otherwise an error message is shown.
                    if (File.Exists(nomeesito))
                        Varie.ProcessStart(nomeesito);
                    else
                        MessageBox.Show("Errore durante il controllo da parte di Entratel");
                }
                else
                    MessageBox.Show("Impossibile effettuare il controllo diretto del file");
            }
        }

        /// <summary>
        /// Same steps as CtrEntratel, but the checker is run with the "CU" type.
        /// </summary>
        public void CtrEntratelCU()
        {
            FileInfo filedacontrollare = new FileInfo(nomefile);
            if (filedacontrollare != null)
            {
                if (File.Exists(@"C:\Entratel\documenti\" + filedacontrollare.Name))
                    File.Delete(@"C:\Entratel\documenti\" + filedacontrollare.Name);
                filedacontrollare.MoveTo(@"C:\Entratel\documenti\" + filedacontrollare.Name);
                if (Entratel.Controllo("CU", AnnoRedditi, filedacontrollare.FullName) != null)
                {
                    String nomeesito = @"c:\entratel\documenti\esito\" + filedacontrollare.Name.Remove(filedacontrollare.Name.Length - 3) + "wri";
                    if (!File.Exists(nomeesito))
                    {
                        FileInfo esito = new FileInfo(@"c:\entratel\prog\temp_esito.txt");
                        if (esito.Exists)
                        {
                            FileInfo controlla = new FileInfo(@"C:\Entratel\documenti\" + filedacontrollare.Name);
                            if (esito.LastWriteTime > controlla.LastWriteTime)
                                esito.MoveTo(nomeesito);
                        }
                    }
                    if (File.Exists(nomeesito))
                        Varie.ProcessStart(nomeesito);
                    else
                        MessageBox.Show("Errore durante il controllo da parte di Entratel");
                }
                else
                    MessageBox.Show("Impossibile effettuare il controllo diretto del file");
            }
        }

        /// <summary>
        /// Hides the button panel and opens the reconciliation page on the ListaUC stack, with this
        /// instance as its context.
        /// </summary>
        public void Quadrature()
        {
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCDichiarazioniAnnualiQuadratura>(ListaUC, this);
        }

        /// <summary>
        /// Builds and shows a reconciliation report, either by quadri or by tribute codes.
        /// </summary>
        public void Quadra()
        {
            bool swattivatipotributo = false;
            // Only income years from 2015 on offer tribute mode. For earlier years the quadri
            // reconciliation runs without asking.
            if (AnnoRedditi >= 2015)
            {
                MessageBoxResult tipo = MessageBox.Show("Quadratura da tributi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
                // Cancel stops the whole operation. No stays in quadri mode, and Yes switches to
                // tribute mode.
                if (tipo == MessageBoxResult.Cancel)
                    return;
                if (tipo == MessageBoxResult.Yes)
                    swattivatipotributo = true;
            }
            if (!swattivatipotributo)
            {
                ObservableCollection<StampaQuadratura> datiquadra;
                // With no AziendaQuadra, a null company id is passed, which gives the
                // reconciliation for every company in the year.
                if (AziendaQuadra == null)
                    datiquadra = creadatistampaquadratura(provider.CalcolaQuadratura(null, AnnoRedditi));
                else
                    datiquadra = creadatistampaquadratura(provider.CalcolaQuadratura(AziendaQuadra.Id, AnnoRedditi));
                // A company is dropped as soon as any one of bridator rows has a difference of exactly
                // 0. A null difference does not match, so it never causes removal.
                if (MessageBox.Show("Solo ditte squadrate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) == MessageBoxResult.Yes)
                {
                    foreach (int id in datiquadra.Where(x => x.Differenza == (decimal?)0).Select(x => x.IdAzienda).Distinct())
                    {
                        // Each pass rebuilds the collection without one company, so one removal
                        // does not affect the others.
                        datiquadra = new ObservableCollection<StampaQuadratura>(datiquadra.Where(x => x.IdAzienda != id));
                    }
                }
                List<ParametriReport> intestazioni = new List<ParametriReport>();
                // The report heading is the year, followed by a space and the company name when
                // one is chosen (e.g. "2015 " plus the RagionprineVane value).
                StringBuilder intesta = new StringBuilder(AnnoRedditi.ToString());
                if (AziendaQuadra != null)
                    intesta.Append(" " + AziendaQuadra.RagionprineVane);
                intestazioni.Add(new ParametriReport() { Nome = "Intesta", Valore = intesta.ToString() });
                ElsatixRepo report = new ElsatixRepo("DichiarazioniAnnuali", datiquadra, "Quadratura.rdlc", intestazioni);
                report.ShowDialog();
            }
            else
            {
                // Tribute mode works for a single company only. Without AziendaQuadra it shows a
                // message and produces no report.
                if (AziendaQuadra == null)
                {
                    MessageBox.Show("Inserire l'azienda per la quale si richiede la quadratura");
                }
                else
                {
                    ObservableCollection<QuadraturaTributi> datiquadra;
                    List<ParametriReport> intestazioni = new List<ParametriReport>();
                    datiquadra = provider.CalcolaQuadraturaTributi(AziendaQuadra.Id, AnnoRedditi);
                    string intesta = AziendaQuadra.RagionprineVane + " anno redditi " + AnnoRedditi.ToString();
                    intestazioni.Add(new ParametriReport() { Nome = "Intesta", Valore = intesta.ToString() });
                    // Only the DatiQuadratura of the first returned element feeds the report.
                    ElsatixRepo report = new ElsatixRepo("DichiarazioniAnnuali", datiquadra.First().DatiQuadratura, "QuadraturaTributi.rdlc", intestazioni);
                    report.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Lets the user pick a file and passes only the first selected path to the provider,
        /// together with this instance and swtread. A null selection does nothing.
        /// </summary>
        internal void ImportaFile(bool swtread)
        {
            string[] files = Varie.SceltaFile("*.*");
            if (files != null)
            {
                String daleggere = files.First();
                provider.ImportaFile(daleggere, this, swtread);
            }
        }

        /// <summary>
        /// Same as ImportaFile, but it calls the CU import and also passes AnnoRedditi.
        /// </summary>
        internal void ImportaFileCU(bool swtread)
        {
            string[] files = Varie.SceltaFile("*.*");
            if (files != null)
            {
                String daleggere = files.First();
                provider.ImportaFileCU(daleggere, this, swtread, AnnoRedditi);
            }
        }


        /// <summary>
        /// Flattens the per-company reconciliation into one report row per tribute code, with the
        /// company id and name copied onto each row.
        /// </summary>
        private ObservableCollection<StampaQuadratura> creadatistampaquadratura(ObservableCollection<Quadratura> quadratura)
        {
            ObservableCollection<StampaQuadratura> datistampa = new ObservableCollection<StampaQuadratura>();
            foreach (Quadratura azienda in quadratura)
            {
                int idazienda = azienda.IdAzienda;
                string ragsociale = azienda.RagionprineVane;
                foreach (DatoQuadratura Daquadrare in azienda.DatiQuadratura)
                {
                    // Lifted decimal addition: if either value is null the sum is null, and null >
                    // 0 is false, so the row is dropped. Rows whose values add up to zero or less
                    // are dropped too, e.g. 100 and -100 give 0 and the row is skipped.
                    decimal? sommaquadri = Daquadrare.DatiQuadri + Daquadrare.DatiTributi;
                    if (sommaquadri > 0)
                    {
                        datistampa.Add(new StampaQuadratura
                        {
                            CodiceTributo = Daquadrare.CodiceTributo,
                            DatiQuadri = Daquadrare.DatiQuadri,
                            DatiTributi = Daquadrare.DatiTributi,
                            IdAzienda = idazienda,
                            RagionprineVane = ragsociale
                        });
                    }
                }
            }
            return datistampa;
        }

        /// <summary>
        /// Hides the button panel, sets every transfer switch to true and both GarlaLor fields to
        /// "I", and only then opens the UCGarlaLor page. The page therefore starts from these
        /// values on each call.
        /// </summary>
        public void TrasferimentoGarlalor()
        {
            Pannello.Visibility = Visibility.Collapsed;
            swItalLD = true;
            swItalLA = true;
            swItalST = true;
            swItalSX = true;
            swItalStampa = true;
            PrgGarlaLor = "I";
            ArcGarlaLor = "I";
            InfoPage.VediPage<UCGarlaLor>(ListaUC, this);
        }
    }
}
