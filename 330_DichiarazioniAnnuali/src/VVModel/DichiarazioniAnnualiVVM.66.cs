/*
 * Builds one combined PDF of the annual CUD certificates for the selected company, or for every
 * listed company, and opens it when it is written. The provider returns three collections: header
 * rows, detail rows and notes. The loops filter them by company id, person id and header id. For
 * each header row, the person's data is reloaded only when the person id changes. Each detail row
 * is stamped onto the model-year template once for each copy type switched on, while StringaStampa
 * reports progress. Each filled template, an optional blank back page and an optional 8 per mille
 * form are queued in one MergePdf that writes the file only at the end.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using Libreria;
using Main;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.Provider;
using LibreriaPDF;
using System.IO;
using DichiarazioniAnnuali.Provider;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {

        #region MAPPATURA DATI
        /// <summary>
        /// annomod only picks the template names "CUD"+annomod and "8PERMILLE"+annomod. The folder
        /// and file name come from AnnoModello, and the data and the printed year come from
        /// AnnoRedditi, so the three values are read separately.
        /// </summary>
        private void StampaCud2013(int annomod)
        {
            // These three collections are filled by the out parameters of GetDatiStampa below.
            // They hold header rows, detail rows and notes, and each loop then narrows them with
            // Where.
            ObservableCollection<Ldtestata770> stampe;
            ObservableCollection<Lddettaglio770> rigo;
            ObservableCollection<DichiarazioniAnnuali.Model.Annotazioni770> note;
            ObservableCollection<Aziende> aziende = null;
            // With a selected company, the list keeps only the entries whose Codice matches it.
            // Without one, every company in ListaAziende takes part and the provider filter below
            // is called with a null company.
            if (AziendaStampa != null)
            {
                aziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Codice == AziendaStampa!.Codice));
            }
            else
                aziende = new ObservableCollection<Aziende>(ListaAziende);

            // Codice "C" sorts by company code, and any other choice sorts by business name. This
            // order is the order in which the companies' forms appear in the merged PDF.
            // OrdineStampaAziende must be set, because it is dereferenced here.
            if (OrdineStampaAziende!.Codice == "C") aziende = new ObservableCollection<Aziende>(aziende.OrderBy(x => x.Codice));
            else aziende = new ObservableCollection<Aziende>(aziende.OrderBy(x => x.RagionprineVane));


            // StringaStampa is the progress text shown to the user. It changes before each slow
            // step and before each form.
            StringaStampa = "Caricamento dati...";
            // The selections passed here limit what is loaded. The company loop below still
            // matches headers to companies by id, so a header whose company is not in the list is
            // never printed.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi,
                out stampe, out rigo, out note);

            // The path is built on the shared folder of the server: StampeExport, then "Azienda "
            // plus the code padded to four digits (code 7 gives "Azienda 0007"), then the model
            // year padded to four digits. The company level is added only when a single company is
            // chosen.
            string cartellaStampa = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + "\\" + "StampeExport";
            if (AziendaStampa != null) cartellaStampa += "\\" + "Azienda " + AziendaStampa.Codice.ToString("0000");
            cartellaStampa += "\\" + AnnoModello.ToString("0000");

            // SalvaFile is given this folder and a default name made of CUD plus the model year. A
            // null result stops the method here, with no PDF built and no file touched.
            string nomepdf = Varie.SalvaFile(cartellaStampa, "CUD" + AnnoModello.ToString(), "PDF");
            if (nomepdf == null) return;
            // An existing file is deleted first so the merge writes a fresh one. If the delete
            // throws an IOException, which the message attributes to the file being open in
            // another program, the user is told and the method returns without printing.
            if (System.IO.File.Exists(nomepdf))
            {
                try
                {
                    System.IO.File.Delete(nomepdf);
                }
                catch (System.IO.IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // Every page of every form is queued in this single object. Nothing reaches nomepdf
            // until MergeDocs runs at the end.
            MergePdf combinato = new MergePdf(nomepdf);
            // Retro holds a blank page. A new one is created beside each form and is appended
            // after it only when duplex printing is on, so in that mode every form is followed by
            // exactly one blank page.
            ClonePdf Retro;
            foreach (Aziende aziendadastampare in aziende)
            {
                // The company's personal data is loaded for the tax year, once per company, and
                // shared by all bridator employees.
                AziendaStampa azienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // The empty person object is used only until the first header triggers a load. It
                // is recreated for each company together with id, so the first person of every
                // company is always loaded again, even if they appeared under the previous
                // company.
                PercipienteStampa percipiente = new PercipienteStampa();
                // id starts at 0 so that the first header's person is loaded. A header with
                // IdAnagrafica 0 would not trigger a load and would print the empty object created
                // above.
                int id = 0;
                // Headers of the current company are sorted by surname. Headers of the same person
                // with one surname therefore usually sit together and reuse one lookup. Two people
                // who share a surname can interleave and cause repeated loads.
                foreach (Ldtestata770 progressivo in stampe.Where(x => x.IdAziendaCompenso == aziendadastampare!.Id).OrderBy(x => x.Cognome))
                {
                    // Only a change of person id triggers a new lookup. Consecutive headers of the
                    // same person reuse the loaded data.
                    if (progressivo!.IdAnagrafica != id)
                    {
                        id = progressivo!.IdAnagrafica;
                        percipiente = provider.GetDatiAnagraficiPercipiente(id, AnnoRedditi);
                    }


                    //ciclo stampa originale-copia-copia azienda
                    for (int conta = 0; conta < 3; conta++)
                    {
                        // For each copy type, every detail row of this person and header prints in
                        // Rigo order. With two rows and all three copies on, the sequence is
                        // original 1, original 2, copy 1, copy 2, employer copy 1, employer copy
                        // 2.
                        foreach (Lddettaglio770 rigo770 in rigo.Where(x => x!.IdAnagrafica == id && x!.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
                        {
                            // t is the copy label printed at the top of the first page, and stampa
                            // says whether this copy type is enabled. Both are reset for every
                            // detail row.
                            string t = string.Empty;
                            bool stampa = false;
                            // conta values 0, 1 and 2 map to swOriginaleCUD, swCopiaCUD and
                            // swCopiaDatoreCUD. When a switch is off, stampa stays false and that
                            // copy is skipped for every row.
                            switch (conta)
                            {
                                case 0:
                                    if (swOriginaleCUD)
                                    {
                                        stampa = true;
                                        t = "  ORIGINALE PER IL DIPENDENTE";
                                    }
                                    break;
                                case 1:
                                    if (swCopiaCUD)
                                    {
                                        t = "                        COPIA";
                                        stampa = true;
                                    }
                                    break;
                                case 2:
                                    if (swCopiaDatoreCUD)
                                    {
                                        t = "COPIA PER IL DATORE DI LAVORO";
                                        stampa = true;
                                    }
                                    break;
                            }
                            // A row prints only when its copy type is on and dastampare accepts
                            // the row. A rejected row adds no form, no blank page and no progress
                            // text.
                            if (stampa && dastampare(rigo770))
                            {
                                // The progress text joins the company business name, the person's
                                // surname and name, and the copy label.
                                StringaStampa = aziendadastampare.RagionprineVane + " | " + percipiente.Cognome + " " + percipiente.Nome + " " + t;

                                // TESTATA
                                ClonePdf Pdf = new ClonePdf("CUD" + annomod.ToString());
                                // A new blank page object is created with each form, even when
                                // duplex is off and the page will not be used.
                                Retro = new ClonePdf("VUOTA");
                                // SpostamentoX is set only on the CUD template. It is not set on
                                // the 8 per mille form built further down.
                                Pdf.SpostamentoX = 4;
                                //CONTI
                                Pdf.AggiuntiTesto(45, 2, t);
                                Pdf.AggiuntiTesto(58, 6, formattavalore(AnnoRedditi, 4));
                                // The company fiscal code comes from the list entry. The other
                                // company fields come from azienda, the personal data loaded for
                                // the tax year.
                                Pdf.AggiuntiTesto(16, 11, aziendadastampare.CodiceFiscale);
                                // When the company has no business name, the surname is printed in
                                // bridator place. The given name at column 56 is printed either way and
                                // may be empty for companies.
                                if (!string.IsNullOrEmpty(azienda.RagionprineVane)) Pdf.AggiuntiTesto(34, 11, azienda.RagionprineVane);
                                else Pdf.AggiuntiTesto(34, 11, azienda.Cognome);
                                Pdf.AggiuntiTesto(56, 11, azienda.Nome);
                                Pdf.AggiuntiTesto(16, 13, azienda.Comune);
                                Pdf.AggiuntiTesto(40, 13, azienda.Provincia);
                                // The postal code, address and other company fields are printed as
                                // returned by the provider, without formattavalore.
                                Pdf.AggiuntiTesto(44, 13, azienda.Cap);
                                Pdf.AggiuntiTesto(50, 13, azienda.Indirizzo);
                                Pdf.AggiuntiTesto(16, 15, azienda.Telefono);
                                Pdf.AggiuntiTesto(34, 15, azienda.Email);
                                Pdf.AggiuntiTesto(59, 15, azienda.CodiceAttivita);
                                // The site code box is filled only when the header has a value.
                                // Otherwise it stays blank.
                                if (progressivo.CodiceSede.HasValue) Pdf.AggiuntiTesto(67, 15, progressivo.CodiceSede.Value.ToString());

                                // The person block fills the identity, birth and fund data, then
                                // the municipality of residence for the previous, the current and
                                // the following tax year, each with its province. The ISTAT code
                                // is printed only for the previous and the following year.
                                Pdf.AggiuntiTesto(16, 17, percipiente.CodiceFiscale);
                                Pdf.AggiuntiTesto(33, 17, percipiente.Cognome);
                                Pdf.AggiuntiTesto(56, 17, percipiente.Nome);
                                Pdf.AggiuntiTesto(16, 20, percipiente.Sesso);
                                Pdf.AggiuntiTesto(19, 20, percipiente.DataNascita);
                                Pdf.AggiuntiTesto(30, 20, percipiente.ComuneNascita);
                                Pdf.AggiuntiTesto(49, 20, percipiente.ProvinciaNascita);
                                Pdf.AggiuntiTesto(58, 20, percipiente.DataFondo);
                                Pdf.AggiuntiTesto(16, 23, percipiente.ComuneAnnoPrecedente);
                                Pdf.AggiuntiTesto(59, 23, percipiente.ProvAnnoPrecedente);
                                Pdf.AggiuntiTesto(66, 23, percipiente.IstatAnnoPrecedente);
                                Pdf.AggiuntiTesto(16, 26, percipiente.ComuneAnnoRedditi);
                                Pdf.AggiuntiTesto(59, 26, percipiente.ProvAnnoRedditi);
                                Pdf.AggiuntiTesto(16, 29, percipiente.ComuneAnnoSuccessivo);
                                Pdf.AggiuntiTesto(59, 29, percipiente.ProvAnnoSuccessivo);
                                Pdf.AggiuntiTesto(66, 29, percipiente.IstatAnnoSuccessivo);

                                //RIGO 770
                                Pdf.AggiuntiTesto(20, 32, formattavalore(rigo770.RedditiDetrazioni, 10));
                                Pdf.AggiuntiTesto(40, 32, formattavalore(rigo770.RedditiNoDetrazioni, 10));
                                Pdf.AggiuntiTesto(57, 32, formattavalore(rigo770.GiorniDetrazioni, 3));
                                Pdf.AggiuntiTesto(66, 32, formattavalore(rigo770.GiorniPensione, 3));
                                Pdf.AggiuntiTesto(18, 35, formattavalore(rigo770.RitenuteIrpef, 8));
                                Pdf.AggiuntiTesto(27, 35, formattavalore(rigo770.AddizionaleRegionale, 8));
                                Pdf.AggiuntiTesto(37, 35, formattavalore(rigo770.AddizionaleComunaleAcconto, 8));
                                Pdf.AggiuntiTesto(45, 35, formattavalore(rigo770.AddizionaleComunaleSaldo, 8));
                                Pdf.AggiuntiTesto(52, 35, formattavalore(rigo770.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                Pdf.AggiuntiTesto(62, 35, formattavalore(rigo770.RitenuteIrpefSospese, 8));

                                Pdf.AggiuntiTesto(18, 38, formattavalore(rigo770.AddizionaleRegionaleSospesa, 8));
                                Pdf.AggiuntiTesto(27, 38, formattavalore(rigo770.AddizionaleComunaleSospesaAcconto, 7));
                                Pdf.AggiuntiTesto(35, 38, formattavalore(rigo770.AddizionaleComunaleSospesaSaldo, 7));
                                Pdf.AggiuntiTesto(44, 38, formattavalore(rigo770.PrimoAccontoIrpef, 7));
                                Pdf.AggiuntiTesto(53, 38, formattavalore(rigo770.SecondoAccontoIrpef, 7));
                                Pdf.AggiuntiTesto(63, 38, formattavalore(rigo770.AccontiSospesi, 7));

                                Pdf.AggiuntiTesto(16, 40, formattavalore(rigo770.AccontoAddizionaleComunale, 10));
                                Pdf.AggiuntiTesto(27, 40, formattavalore(rigo770.AccontoAddizionaleComunaleSospeso, 10));
                                Pdf.AggiuntiTesto(38, 40, formattavalore(rigo770.CedolareSeccaPrimaRataAcconto, 10));
                                Pdf.AggiuntiTesto(50, 40, formattavalore(rigo770.CedolareSeccaSecondaRataAcconto, 10));
                                Pdf.AggiuntiTesto(60, 40, formattavalore(rigo770.CedolareSeccaAccontiSospesi, 10));

                                Pdf.AggiuntiTesto(16, 42, formattavalore(rigo770.CreditoIrpefNonRimborsato, 7));
                                Pdf.AggiuntiTesto(27, 42, formattavalore(rigo770.CreditoRegionaleNonRimborsato, 10));
                                Pdf.AggiuntiTesto(38, 42, formattavalore(rigo770.CreditoComunaleNonRimborsato, 10));
                                Pdf.AggiuntiTesto(50, 42, formattavalore(rigo770.CreditoCedolareNonRimborsato, 10));

                                Pdf.AggiuntiTesto(16, 44, formattavalore(rigo770.ImpostaLorda, 10));
                                Pdf.AggiuntiTesto(27, 44, formattavalore(rigo770.DetrazioniFamiliari, 10));
                                Pdf.AggiuntiTesto(38, 44, formattavalore(rigo770.DetrazioniFamiglieNumerose, 10));
                                Pdf.AggiuntiTesto(50, 44, formattavalore(rigo770.CreditoFamiglieNumerose, 10));
                                Pdf.AggiuntiTesto(60, 44, formattavalore(rigo770.CreditoFamiglieNumeroseNonRiconosciuto, 10));

                                Pdf.AggiuntiTesto(16, 46, formattavalore(rigo770.CreditoFamiglieNumeroseRecuperato, 10));
                                Pdf.AggiuntiTesto(27, 46, formattavalore(rigo770.DetrazioniLavoroDipendente, 10));
                                Pdf.AggiuntiTesto(38, 46, formattavalore(rigo770.DetrazioniOneri, 10));
                                Pdf.AggiuntiTesto(50, 46, formattavalore(rigo770.DetrazioniCanoniLocazione, 10));
                                Pdf.AggiuntiTesto(60, 46, formattavalore(rigo770.CreditoPerCanoni, 10));

                                Pdf.AggiuntiTesto(16, 48, formattavalore(rigo770.CreditoPerCanoniNonRiconosciuto, 10));
                                Pdf.AggiuntiTesto(27, 48, formattavalore(rigo770.CreditoPerCanoniRecuperato, 10));
                                Pdf.AggiuntiTesto(38, 48, formattavalore(rigo770.TotaleDetrazioni, 10));
                                Pdf.AggiuntiTesto(50, 48, formattavalore(rigo770.CreditoImpostaEstero, 10));
                                Pdf.AggiuntiTesto(60, 48, formattavalore(rigo770.DetrazioneCompartoSicurezza, 10));

                                Pdf.AggiuntiTesto(19, 51, formattavalore(rigo770.CompensoCompartoSicurezza, 10));
                                Pdf.AggiuntiTesto(40, 51, formattavalore(rigo770.ContibutiPrevCompEsclPunti1e2, 10));
                                Pdf.AggiuntiTesto(60, 51, formattavalore(rigo770.ContibutiPrevCompNonEsclPunti1e2, 10));

                                Pdf.AggiuntiTesto(16, 54, formattavalore(rigo770.ContibutiPrevCompPrimaOccupazAnno, 7));
                                Pdf.AggiuntiTesto(29, 54, formattavalore(rigo770.ContibutiPrevCompEccedenti, 7));
                                Pdf.AggiuntiTesto(42, 54, formattavalore(rigo770.ContibutiPrevCompPrimaOccupazTotale, 7));
                                Pdf.AggiuntiTesto(55, 54, formattavalore(rigo770.Differenziale, 7));
                                Pdf.AggiuntiTesto(66, 54, formattavalore(rigo770.AnniResidui, 2));

                                Pdf.AggiuntiTesto(17, 57, formattavalore(rigo770.PrevCompFamiliariACarico, 7));
                                Pdf.AggiuntiTesto(30, 57, formattavalore(rigo770.TotaleOneriEsclusiPunti1e2, 7));
                                Pdf.AggiuntiTesto(43, 57, formattavalore(rigo770.TotaleOneriDetrazione, 7));
                                Pdf.AggiuntiTesto(56, 57, formattavalore(rigo770.ContributiEntiAssistenziali, 7));
                                Pdf.AggiuntiTesto(68, 57, formattavalore(rigo770.AssicurazioniSanitarie));

                                Pdf.AggiuntiTesto(17, 60, formattavalore(rigo770.ApplicazioneMaggioreRitenuta));
                                // CasiParticolari is printed as stored, without formattavalore,
                                // unlike its numeric neighbours.
                                Pdf.AggiuntiTesto(22, 60, rigo770.CasiParticolari);
                                Pdf.AggiuntiTesto(27, 60, formattavalore(rigo770.RedditoNetto, 10));
                                Pdf.AggiuntiTesto(38, 60, formattavalore(rigo770.Riduzione, 10));
                                Pdf.AggiuntiTesto(50, 60, formattavalore(rigo770.ContributoSolidarieta, 10));
                                Pdf.AggiuntiTesto(60, 60, formattavalore(rigo770.ContributoSolidarietaSospeso, 10));

                                Pdf.AggiuntiTesto(19, 64, formattavalore(rigo770.IrpefPost2802AnnoPrec, 10));
                                Pdf.AggiuntiTesto(32, 64, formattavalore(rigo770.IrpefDaVersare, 10));
                                Pdf.AggiuntiTesto(48, 64, formattavalore(rigo770.RedditoCompresoPunto1, 3));
                                Pdf.AggiuntiTesto(62, 64, formattavalore(rigo770.RedditoCompresoPunto2, 3));

                                //fine testata

                                //NUOVA PAGINA
                                Pdf.NuovaPagina();

                                //DATI PREVIDENZIALI
                                Pdf.AggiuntiTesto(28, 3, percipiente.CodiceFiscale);

                                Pdf.AggiuntiTesto(16, 8, formattavalore(rigo770.IncrementoProdTotaleRedditi, 10));
                                Pdf.AggiuntiTesto(29, 8, formattavalore(rigo770.IncrementoProdTotaleRitenute, 10));
                                Pdf.AggiuntiTesto(42, 8, formattavalore(rigo770.IncrementoProdRitenuteSospese, 10));
                                Pdf.AggiuntiTesto(55, 8, formattavalore(rigo770.IncrementoProdVedereIstruzioni));
                                Pdf.AggiuntiTesto(60, 8, formattavalore(rigo770.IncrementoProdRedditiNonImponibili, 10));
                                Pdf.AggiuntiTesto(16, 12, formattavalore(rigo770.TitoloImpostaTotaleRedditi, 10));
                                Pdf.AggiuntiTesto(27, 12, formattavalore(rigo770.TitoloImpostaTotaleRitenute, 10));
                                Pdf.AggiuntiTesto(38, 12, formattavalore(rigo770.TitoloImpostaTotaleAddizionaleRegionale, 10));
                                Pdf.AggiuntiTesto(49, 12, formattavalore(rigo770.TitoloImpostaTotaleIrpefSospesa, 10));
                                Pdf.AggiuntiTesto(60, 12, formattavalore(rigo770.TitoloImpostaAddRegSospesa, 10));

                                Pdf.AggiuntiTesto(17, 17, formattavalore(rigo770.TassSeparataCompensiDetrazioni, 10));
                                Pdf.AggiuntiTesto(24, 17, formattavalore(rigo770.TassSeparataCompartoSicurezza, 10));
                                Pdf.AggiuntiTesto(33, 17, formattavalore(rigo770.TassSeparataCompensiNoDetrazioni, 10));
                                Pdf.AggiuntiTesto(43, 17, formattavalore(rigo770.TassSeparataDetrazione, 10));
                                Pdf.AggiuntiTesto(52, 17, formattavalore(rigo770.TassSeparataRitenute, 10));
                                Pdf.AggiuntiTesto(61, 17, formattavalore(rigo770.TassSeparataRitenuteSospese, 10));

                                Pdf.AggiuntiTesto(16, 21, formattavalore(rigo770.TFRSommeAnno, 10));
                                Pdf.AggiuntiTesto(27, 21, formattavalore(rigo770.TFRAccontiAnno, 10));
                                Pdf.AggiuntiTesto(38, 21, formattavalore(rigo770.TFRDetrazioniAnno, 10));
                                Pdf.AggiuntiTesto(50, 21, formattavalore(rigo770.TFRRitenuteAnno, 10));
                                Pdf.AggiuntiTesto(60, 21, formattavalore(rigo770.TFRRitenuteSospeseAnno, 10));

                                Pdf.AggiuntiTesto(16, 23, formattavalore(rigo770.TFRRitenuteAnniPrecedenti, 10));
                                Pdf.AggiuntiTesto(27, 23, formattavalore(rigo770.TFRRitenuteAnniPrecedentiSospese, 10));
                                Pdf.AggiuntiTesto(38, 23, formattavalore(rigo770.TFRQuoteSpettanti2122, 10));
                                Pdf.AggiuntiTesto(50, 23, formattavalore(rigo770.TFRAccantonamentoAl2000, 10));
                                Pdf.AggiuntiTesto(60, 23, formattavalore(rigo770.TFRAccantonamentoDal2001, 10));

                                Pdf.AggiuntiTesto(16, 25, formattavalore(rigo770.TFRVersatoAlFondoAl2000, 10));
                                Pdf.AggiuntiTesto(27, 25, formattavalore(rigo770.TFRVersatoAlFondoDal2001, 10));
                                Pdf.AggiuntiTesto(38, 25, formattavalore(rigo770.TFRVersatoAlFondoDal2007, 10));

                                // The company registration number is a string and is printed
                                // unformatted. The two switches beside it go through the
                                // single-argument formattavalore.
                                Pdf.AggiuntiTesto(15, 28, rigo770.DatiPrevidenzialiMatricolaAzienda);
                                Pdf.AggiuntiTesto(29, 28, formattavalore(rigo770.DatiPrevidenzialiswINPS));
                                Pdf.AggiuntiTesto(34, 28, formattavalore(rigo770.DatiPrevidenzialiswAltroEnte));
                                Pdf.AggiuntiTesto(38, 28, formattavalore(rigo770.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                Pdf.AggiuntiTesto(50, 28, formattavalore(rigo770.DatiPrevidenzialiImponibileIVS, 10));
                                Pdf.AggiuntiTesto(60, 28, formattavalore(rigo770.DatiPrevidenzialiContributiTrattenuti, 10));

                                // The month boxes are spaced one or two columns apart. Several
                                // calls pass two further values to AggiuntiTesto, and the values
                                // differ month by month, so each month's call must keep its own
                                // pair when the layout is touched.
                                Pdf.AggiuntiTesto(46, 31, formattavalore(rigo770.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0);
                                Pdf.AggiuntiTesto(49, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens01), 1, 0);
                                Pdf.AggiuntiTesto(51, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens02));
                                Pdf.AggiuntiTesto(53, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens03), -1, 0);
                                Pdf.AggiuntiTesto(55, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens04), -2, 0);
                                Pdf.AggiuntiTesto(56, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens05), 2, 0);
                                Pdf.AggiuntiTesto(58, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens06));
                                Pdf.AggiuntiTesto(60, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens07));
                                Pdf.AggiuntiTesto(62, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens08));
                                Pdf.AggiuntiTesto(64, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens09), -2, 0);
                                Pdf.AggiuntiTesto(65, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens10), 2, 0);
                                Pdf.AggiuntiTesto(67, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens11));
                                Pdf.AggiuntiTesto(69, 31, formattavalore(rigo770.DatiPrevidenzialiswUniemens12));

                                Pdf.AggiuntiTesto(16, 34, formattavalore(rigo770.DatiPrevidCollaboratoriCompensi, 10));
                                Pdf.AggiuntiTesto(30, 34, formattavalore(rigo770.DatiPrevidCollaboratoriContributiDovuti, 10));
                                Pdf.AggiuntiTesto(43, 34, formattavalore(rigo770.DatiPrevidCollaboratoriContributiTratten, 10));
                                Pdf.AggiuntiTesto(57, 34, formattavalore(rigo770.DatiPrevidCollaboratoriContributiVersati, 10));

                                Pdf.AggiuntiTesto(46, 37, formattavalore(rigo770.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0);
                                Pdf.AggiuntiTesto(49, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab01), 1, 0);
                                Pdf.AggiuntiTesto(51, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab02));
                                Pdf.AggiuntiTesto(53, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab03), -1, 0);
                                Pdf.AggiuntiTesto(55, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab04), -2, 0);
                                Pdf.AggiuntiTesto(56, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab05), 2, 0);
                                Pdf.AggiuntiTesto(58, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab06));
                                Pdf.AggiuntiTesto(60, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab07));
                                Pdf.AggiuntiTesto(62, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab08));
                                Pdf.AggiuntiTesto(64, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab09), -2, 0);
                                Pdf.AggiuntiTesto(65, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab10), 2, 0);
                                Pdf.AggiuntiTesto(67, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab11));
                                Pdf.AggiuntiTesto(69, 37, formattavalore(rigo770.DatiPrevidenzialiswMesiCollab12));

                                // The three public-sector identifying codes are printed as stored
                                // strings. The fund values that follow are passed through
                                // formattavalore.
                                Pdf.AggiuntiTesto(16, 40, rigo770.INPDAPCodiceFiscaleAmministrazione);
                                Pdf.AggiuntiTesto(32, 40, rigo770.INPDAPCodiceIdentificativo);
                                Pdf.AggiuntiTesto(44, 40, rigo770.INPDAPCodiceIdentificativoMEF);
                                Pdf.AggiuntiTesto(52, 40, formattavalore(rigo770.INPDAPCassaPensionistica, 1));
                                Pdf.AggiuntiTesto(53, 40, formattavalore(rigo770.INPDAPCassaPrevidenziale, 4));
                                Pdf.AggiuntiTesto(59, 40, formattavalore(rigo770.INPDAPCassaCredito, 1));
                                Pdf.AggiuntiTesto(61, 40, formattavalore(rigo770.INPDAPCassaENPDEP, 1));
                                Pdf.AggiuntiTesto(66, 40, formattavalore(rigo770.INPDAPAnnoRiferimento, 4));

                                Pdf.AggiuntiTesto(16, 43, formattavalore(rigo770.INPDAPImponibilePensionistico, 10));
                                Pdf.AggiuntiTesto(27, 43, formattavalore(rigo770.INPDAPContributiPensionistici, 10));
                                Pdf.AggiuntiTesto(38, 43, formattavalore(rigo770.INPDAPImponibiliiTFS, 10));
                                Pdf.AggiuntiTesto(50, 43, formattavalore(rigo770.INPDAPContributiTFS, 10));
                                Pdf.AggiuntiTesto(60, 43, formattavalore(rigo770.INPDAPImponibileTFR, 10));

                                Pdf.AggiuntiTesto(16, 46, formattavalore(rigo770.INPDAPContributiTFR, 10));
                                Pdf.AggiuntiTesto(27, 46, formattavalore(rigo770.INPDAPImponibileCassaCredito, 10));
                                Pdf.AggiuntiTesto(38, 46, formattavalore(rigo770.INPDAPContributiCassaCredito, 10));
                                Pdf.AggiuntiTesto(50, 46, formattavalore(rigo770.INPDAPImponibileENPDEP, 10));
                                Pdf.AggiuntiTesto(60, 46, formattavalore(rigo770.INPDAPContributiENPDEP, 10));

                                //NUOVA PAGINA

                                Pdf.NuovaPagina();
                                Pdf.AggiuntiTesto(28, 3, percipiente.CodiceFiscale);
                                // Only the detail row numbered 1 gets its notes written. Any other
                                // row still gets a third page, with only the fiscal code and the
                                // date.
                                if (rigo770.Rigo == 1)
                                {
                                    int conta1 = 7;
                                    // Notes are selected when their Id equals the detail row's Id.
                                    // They are copied into a new collection before being handed to
                                    // PreparaNoteCUD.
                                    foreach (string s in PreparaNoteCUD(new ObservableCollection<DichiarazioniAnnuali.Model.Annotazioni770>(note.Where(x => x.Id == rigo770.Id))))
                                    {
                                        Pdf.AggiuntiTesto(16, conta1, s);
                                        conta1++;
                                    }
                                }

                                //DATA STAMPA
                                Pdf.AggiuntiTesto(16, 65, datastampa.Day.ToString("00") + " " + datastampa.Month.ToString("00") + " " + datastampa.Year.ToString("0000"), 0, -2);


                                // StreamPdf hands the filled form to the merge queue. The blank
                                // page follows it only when swFronteRetroCUD is on, so both sides
                                // stay paired.
                                combinato.AggiungiPdf(Pdf.StreamPdf());
                                if (swFronteRetroCUD) combinato.AggiungiPdf(Retro.StreamPdf());
                            }
                        }
                    }
                    // The 8 per mille form is added once per header row, after all the CUD copies
                    // of that header. It does not depend on dastampare or on the copy switches, so
                    // a person with two headers gets two forms.
                    if (sw8PermilleCUD)
                    {
                        StringaStampa = aziendadastampare.RagionprineVane + " | " + percipiente.Cognome + " " + percipiente.Nome + " 8 per Mille";

                        //STAMPA 8 per Mille
                        ClonePdf Pdas = new ClonePdf("8PERMILLE" + annomod.ToString());
                        Retro = new ClonePdf("VUOTA");
                        Pdas.AggiuntiTesto(69, 4, formattavalore(AnnoRedditi, 4));
                        // Here the company fiscal code comes from the loaded company data, whereas
                        // the CUD page takes it from the list entry.
                        Pdas.AggiuntiTesto(40, 10, azienda.CodiceFiscale);
                        Pdas.AggiuntiTesto(40, 12, percipiente.CodiceFiscale);
                        Pdas.AggiuntiTesto(15, 14, percipiente.Cognome);
                        Pdas.AggiuntiTesto(40, 14, percipiente.Nome);
                        Pdas.AggiuntiTesto(68, 14, percipiente.Sesso);
                        Pdas.AggiuntiTesto(15, 16, percipiente.DataNascita);
                        Pdas.AggiuntiTesto(29, 16, percipiente.ComuneNascita);
                        Pdas.AggiuntiTesto(66, 16, percipiente.ProvinciaNascita);


                        // Like the CUD forms, this form is followed by a blank page only in duplex
                        // mode.
                        combinato.AggiungiPdf(Pdas.StreamPdf());
                        if (swFronteRetroCUD) combinato.AggiungiPdf(Retro.StreamPdf());
                    }

                }
            }
            // MergeDocs writes everything queued to nomepdf. The per-person status texts are
            // replaced here by a final step message.
            StringaStampa = "Preparazione file Pdf...";
            combinato.MergeDocs();

            StringaStampa = "Apertura file Pdf...";
            // The finished file is opened with Varie.ProcessStart once the merge has returned.
            Varie.ProcessStart(nomepdf);
        }

        #endregion
    }
}
