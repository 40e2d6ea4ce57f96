/*
 * Sets up the front-page (frontespizio) screen of the yearly 770 return and produces its PDF
 * printouts. MostraFrontespizio fills the lookup lists and commands and checks that a model exists
 * for the year after AnnoRedditi. It then hosts a year-specific control in the active view and
 * loads the record through provider. The update, delete and recalc handlers work on
 * FrontespizioCorrente and on datafirma, a saved copy of its commitment date. Printing runs in
 * background-worker handlers that choose a routine by income year; Stampa770 builds one merged PDF
 * for years before 2015, reports progress through StringaStampa, and FineStampa770 clears it when
 * the work ends.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VPParams;
using DichiarazioniAnnuali.VVModel;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVGestioneAnagrafica;
using Libreria;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using static Libreria.GestioneTabelle;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Needs a UCFrontespizioGestione on top of ListaUC, since the chosen view is placed in its
        /// svmodello. The exit command is created before the model check, so the user can leave
        /// even when no model exists for the year. The other commands are assigned only after that
        /// check passes.
        /// </summary>
        public void MostraFrontespizio()
        {
            // elenco sezioni del frontespizio
            SezioniFrontespizio = new ObservableCollection<SezioneFrontespizio>();
            SezioniFrontespizio.Add(new SezioneFrontespizio() { Id=1, Descrizione= "I - Trasmissione modello 770 semplificato" });
            SezioniFrontespizio.Add(new SezioneFrontespizio() { Id = 2, Descrizione = "II - Trasmissione modello 770 semplificato con successivo invio di ST e SX nel modello 770 ordinario" });
            SezioniFrontespizio.Add(new SezioneFrontespizio() { Id = 3, Descrizione = "III - Trasmissione modello 770 semplificato per le sole comunicazioni dati certificazioni lavoro dipendente" });
            SezioniFrontespizio.Add(new SezioneFrontespizio() { Id = 4, Descrizione = "IV - Trasmissione modello 770 semplificato per le sole comunicazioni dati certificazioni lavoro autonomo" });

            // The two transmission types are keyed by the codes T and N.
            TipiTrasmissioniFrontespizio = new ObservableCollection<Tabelle>();
            TipiTrasmissioniFrontespizio.Add(new Tabelle() { Codice = "T",Descrizione="Telematica" });
            TipiTrasmissioniFrontespizio.Add(new Tabelle() { Codice = "N", Descrizione = "Cartacea" });

            TipiImpegniFrontespizio = new ObservableCollection<SezioneFrontespizio>();
            TipiImpegniFrontespizio.Add(new SezioneFrontespizio() { Id = 1, Descrizione = "Dal contribuente" });
            TipiImpegniFrontespizio.Add(new SezioneFrontespizio() { Id = 2, Descrizione = "Dall'intermediario" });

            // The model is named after the year following the income year, e.g. AnnoRedditi 2023
            // gives annomodello 2024.
            int annomodello = AnnoRedditi + 1;
            EsciFrontespizioCommand = new Controlli.Command.DelegateCommand((o) => esciquadri(), (o) => true);

            // When esistemodello finds no front-page model for that year, the method stops here:
            // AnnoModello is not changed, no view is loaded and the update, delete, recalc and
            // recupera commands are not reassigned.
            if (!esistemodello("Frontespizio", annomodello)) return;
            AnnoModello = annomodello;
            // Update and delete are enabled through their Abilita checks, while recalc and
            // recupera are always enabled.
            AggiornaFrontespizioCommand = new Controlli.Command.DelegateCommand((o) => AggiornaFrontespizio(), (o) => AbilitaAggiornaFrontespizio());
            CancellaFrontespizioCommand = new Controlli.Command.DelegateCommand((o) => CancellaFrontespizio(), (o) => AbilitaCancellaFrontespizio());
            RicalcolaFrontespizioCommand = new Controlli.Command.DelegateCommand((o) => RicalcolaFrontespizio(), (o) => true);
            RecuperaSoggettoCommand = new Controlli.Command.DelegateCommand((o) => RecuperaAltroSoggetto(), (o) => true);


            // Peek reads the top control without removing it; the as cast gives null for any other
            // control type, and uc is then used without a check.
            UCFrontespizioGestione uc = ListaUC.Peek() as UCFrontespizioGestione;
            // The front-page view is picked by model year, for example
            // DichiarazioniAnnuali.Anno2024.UCFrontespizio, so each new year needs bridator own
            // control.
            string percorso = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCFrontespizio";
            // creaElemento gets the full type name built above; the as UserControl cast leaves
            // QuadroAttivo null if the result is not a UserControl.
            object nuovafinestra = creaElemento(percorso);
            QuadroAttivo = nuovafinestra as UserControl;
            uc.svmodello.Content = QuadroAttivo;
            // Reads the record for the current company and income year into FrontespizioCorrente.
            CaricaFrontespizio();
        }

        // ricalcola il frontespizio
        private void RicalcolaFrontespizio()
        {
            // Yes limits the recalculation to AziendaCorrente.Id, No passes a null id instead, and
            // Cancel leaves without recalculating or reloading.
            MessageBoxResult m = MessageBox.Show("Singola azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
            int? idazienda = null;
            switch (m)
            {
                case MessageBoxResult.Cancel:
                    return;
                case MessageBoxResult.No:
                    idazienda = null;
                    break;
                case MessageBoxResult.Yes:
                    idazienda = AziendaCorrente.Id;
                    break;
            }
            // The wait cursor covers only the provider call; the record is reloaded afterwards so
            // the screen shows the recalculated values.
            Mouse.OverrideCursor = Cursors.Wait;
            provider.RicalcolaFrontespizio(idazienda, AnnoRedditi);
            Mouse.OverrideCursor = Cursors.Arrow;
            CaricaFrontespizio();
        }

        // carica i valori iniziali
        public void CaricaFrontespizio()
        {
            // Replaces FrontespizioCorrente with the record for AziendaCorrente and AnnoRedditi.
            FrontespizioCorrente = provider.GetFrontespizio(AziendaCorrente.Id, AnnoRedditi);
            // datafirma keeps the date as loaded, so AggiornaFrontespizio can tell whether the
            // user changed it; the result is read here without a null check.
            datafirma = FrontespizioCorrente.DataImpegno;
        }

        // abilita aggiorna frontespizio
        public bool AbilitaAggiornaFrontespizio()
        {
            // Saving needs only a loaded record, even one with Id 0, unlike deleting.
            if (FrontespizioCorrente == null) return false;else return true;
        }

        // aggiorna le variabili sul database
        public void AggiornaFrontespizio()
        {
            // Example: datafirma holds the loaded date and the user edits DataImpegno, so the two
            // differ and the question below is asked.
            if (datafirma != FrontespizioCorrente.DataImpegno)
            {
                // la data è cambiata, chiedo se va replicata su tutte le aziende
                MessageBoxResult m = MessageBox.Show("Imposto la data impegno per tutte le aziende?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                // Yes sends the new date with AnnoRedditi to Cambiadataimpegno770; No keeps the
                // change on this record only, which is saved further down.
                if (m == MessageBoxResult.Yes)
                    provider.Cambiadataimpegno770(FrontespizioCorrente.DataImpegno, AnnoRedditi);
                // Resyncing datafirma means a later save with the same date does not ask again.
                datafirma = FrontespizioCorrente.DataImpegno;
            }
            // The record is saved in every case, after any bulk date change.
            provider.AggiornaFrontespizio(FrontespizioCorrente);
        }

        // abilita cancella frontespizio
        public bool AbilitaCancellaFrontespizio()
        {
            // Deleting needs a loaded record with a nonzero Id.
            if (FrontespizioCorrente == null) return false;
            if (FrontespizioCorrente.Id == 0) return false;
            return true;
        }

        // cancella il frontespizio corrente
        public void CancellaFrontespizio()
        {
            // Only after the user confirms; esciquadri then leaves the screen so the deleted
            // record is not left on display.
            if (Varie.ConfermaCancellazione())
            {
                provider.CancellaFrontespizio(FrontespizioCorrente.Id);
                esciquadri();
            }
        }

        // gestione stampa

        private void FineStampa770(object sender, RunWorkerCompletedEventArgs e)
        {
            // An exception from the worker is rethrown in this completion handler, and in that
            // case StringaStampa is not cleared.
            if (e.Error != null)
            {
                throw e.Error;
            }
            StringaStampa = string.Empty; // sblocca pulsanti gestioneanagrafiche
        }

        // routine di stampa

        private void bw_770(object sender, DoWorkEventArgs e)
        {
            // Years before 2015 share Stampa770; from 2015 each income year has a routine named
            // after its model year, e.g. 2023 calls Stampa7702024. A year from 2025 on matches no
            // case and prints nothing.
            if (annoredditi < 2015)
                Stampa770();
            else
            {
                switch (AnnoRedditi)
                {
                    case 2015:
                        Stampa7702016();
                        break;
                    case 2016:
                        Stampa7702017();
                        break;
                    case 2017:
                        Stampa7702018();
                        break;
                    case 2018:
                        Stampa7702019();
                        break;
                    case 2019:
                        Stampa7702020();
                        break;
                    case 2020:
                        Stampa7702021();
                        break;
                    case 2021:
                        Stampa7702022();
                        break;
                    case 2022:
                        Stampa7702023();
                        break;
                    case 2023:
                        Stampa7702024();
                        break;
                    case 2024:
                        Stampa7702025();
                        break;
                }
            }
        }

        private void bw_770Aziende(object sender, DoWorkEventArgs e)
        {
            // swSenzaVisualizzazione stays set for the whole batch and is cleared after the loop.
            swSenzaVisualizzazione = true;
            // Each company becomes AziendaStampa in turn so the year routine prints just that one;
            // this switch has no branch for years before 2015.
            foreach (Aziende aziendadastampare in ListaAziende)
            {
                AziendaStampa = aziendadastampare;
                switch (AnnoRedditi)
                {
                    case 2015:
                        Stampa7702016();
                        break;
                    case 2016:
                        Stampa7702017();
                        break;
                    case 2017:
                        Stampa7702018();
                        break;
                    case 2018:
                        Stampa7702019();
                        break;
                    case 2019:
                        Stampa7702020();
                        break;
                    case 2020:
                        Stampa7702021();
                        break;
                    case 2021:
						Stampa7702022();
						break;
					case 2022:
						Stampa7702023();
						break;
					case 2023:
						Stampa7702024();
						break;
					case 2024:
						Stampa7702025();
						break;
				}
			}
			swSenzaVisualizzazione = false;
            // Shown once, after every company in ListaAziende has been processed.
            MessageBox.Show("Stampa completata correttamente");
        }

        /// <summary>
        /// Builds one PDF for the years that bw_770 routes here, covering the selected companies,
        /// copies and sections, and merges it at the end.
        /// </summary>
        private void Stampa770()
        {
            // ordino la collezione
            ObservableCollection<Aziende> ListaAziendeOrdinata = null;
            // Code C sorts by company code; any other code sorts by RagionprineVane.
            if (OrdineStampaAziende.Codice == "C")
                ListaAziendeOrdinata = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice));
            else
                ListaAziendeOrdinata = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));

            // se devo stampare una sola azienda carico solo quella
            if (AziendaStampa != null)
            {
                // When AziendaStampa is set, the sorted list is narrowed to that one company by
                // Id.
                ListaAziendeOrdinata = new ObservableCollection<Aziende>(ListaAziendeOrdinata.Where(x => x.Id == AziendaStampa.Id));
            }

            // Example: company code 7 and AnnoModello 2015 give
            // \\server\share\StampeExport\Azienda 0007\2015; without AziendaStampa the company
            // folder is left out.
            string NomeFile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            if (AziendaStampa != null)
                NomeFile = NomeFile + @"\Azienda " + AziendaStampa.Codice.ToString("0000");
            NomeFile = NomeFile + @"\" + AnnoModello.ToString("0000");
            // SalvaFile gets the folder, the suggested name 770 plus the year and the PDF
            // extension; a null result ends the print with no output.
            string FilePdf = Varie.SalvaFile(NomeFile, "770" + AnnoModello.ToString(), "PDF");
            if (FilePdf == null) return;
            // An existing file is deleted first; if it is open elsewhere the IOException shows a
            // message and the print stops.
            if (System.IO.File.Exists(FilePdf))
            {
                try
                {
                    System.IO.File.Delete(FilePdf);
                }
                catch (System.IO.IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // Pdf770 collects the pages produced by the section routines until they are merged at
            // the end.
            Pdf770 = new MergePdf(FilePdf);

            // Declared once and reassigned by each section for each company and copy.
            ObservableCollection<Ldtestata770> ListaLDStampa = null;
            ObservableCollection<Ladettaglio770> ListaLADettagliStampa = null;
            ObservableCollection<Lddettaglio770> ListaLDDettagliStampa = null;
            ObservableCollection<Annotazioni770> ListaAnnotazioni = null;
            ObservableCollection<Latestata770> ListaLAStampa = null;
            ObservableCollection<Quadrost> ListaST = null;
            ObservableCollection<Quadrost2> ListaST2 = null;
            ObservableCollection<Quadrosv> ListaSVStampa = null;
            Testatasx DatiSX = null;
            ObservableCollection<Dettagliosx> ListaSXStampa = null;
            Quadrosy QuadroSY = null;
            PercipienteStampa DatiPercipiente = null;

            foreach (Aziende aziendadastampare in ListaAziendeOrdinata)
            {
                // codice copie
                string CopiaStampa = string.Empty;
                bool swDaStampare = false;
                // Three passes per company: 0 original, 1 taxpayer copy, 2 copy. Each runs the
                // sections only if its flag is set, so with all three flags on a company gets
                // three full sets in that order.
                for (int ciclo = 0; ciclo < 3; ciclo++)
                {
                    // Reset on each pass so a flag set on an earlier pass does not carry over.
                    swDaStampare = false;
                    switch (ciclo)
                    {
                        case 0:
                            if (swOriginale770)
                            {
                                swDaStampare = true;
                                CopiaStampa = "                    ORIGINALE";
                            }
                            break;
                        case 1:
                            if (swCopiaContribuente770)
                            {
                                CopiaStampa = "    COPIA PER IL CONTRIBUENTE";
                                swDaStampare = true;
                            }
                            break;
                        case 2:
                            if (swCopia770)
                            {
                                CopiaStampa = "                        COPIA";
                                swDaStampare = true;
                            }
                            break;
                    }
                    if (swDaStampare)
                    {
                        // inizio stampa
                        if (swStampaFrontespizio)
                        {
                            // Progress text for the UI, with the copy label appended.
                            StringaStampa = "Frontespizio " + aziendadastampare.RagionprineVane + CopiaStampa;
                            // Only income years 2012 to 2014 print a front page here.
                            switch (AnnoRedditi)
                            {
                                case 2012:
                                case 2013:
                                case 2014:
                                    StampaFrontespizio(Pdf770, aziendadastampare);
                                    break;
                            }
                        }
                        // quadro ld
                        if (swStampaLD)
                        {
                            ListaLDStampa = new ObservableCollection<Ldtestata770>();
                            ListaLDDettagliStampa = new ObservableCollection<Lddettaglio770>();
                            ListaAnnotazioni = new ObservableCollection<Annotazioni770>();

                            StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro LD...";
                            // Passes null as the second argument and DipendenteStampa; the out
                            // arguments replace the empty collections created just above.
                            provider.GetDatiStampa(aziendadastampare, null, DipendenteStampa, AnnoRedditi, out ListaLDStampa, out ListaLDDettagliStampa, out ListaAnnotazioni);
                            if (ListaLDStampa != null && ListaLDStampa.Count > 0)
                            {
                                // ciclo sui progressivi ( idestinto null e 1 .. n)
                                ObservableCollection<int?> ListaProgressivi = new ObservableCollection<int?>(ListaLDStampa.Select(x => x.IdEstinto).Distinct());
                                foreach (int? idestinto in ListaProgressivi)
                                {
                                    // Within each IdEstinto group, taken in order of first
                                    // appearance, only this company's headers are printed, ordered
                                    // by Progressivo.
                                    foreach (Ldtestata770 ldstampa in ListaLDStampa.Where(x => x.IdAzienda == aziendadastampare.Id && x.IdEstinto == idestinto).OrderBy(x => x.Progressivo))
                                    {
                                        // carico i dati anagrafici del percipiente
                                        DatiPercipiente = provider.GetDatiAnagraficiPercipiente(ldstampa.IdAnagrafica, AnnoRedditi);
                                        // The routine name uses the model year, e.g. income year
                                        // 2012 calls stampaLD2013.
                                        switch (AnnoRedditi)
                                        {
                                            case 2012:
                                                stampaLD2013(Pdf770, ldstampa, ListaLDDettagliStampa, aziendadastampare, DatiPercipiente);
                                                break;
                                            case 2013:
                                                stampaLD2014(Pdf770, ldstampa, ListaLDDettagliStampa, aziendadastampare, DatiPercipiente);
                                                break;
                                            case 2014:
                                                stampaLD2015(Pdf770, ldstampa, ListaLDDettagliStampa, aziendadastampare, DatiPercipiente);
                                                break;
                                        }
                                    }
                                }
                            }
                        }
                        // quadro la
                        if (swStampaLA)
                        {
                            ListaLAStampa = new ObservableCollection<Latestata770>();
                            ListaLADettagliStampa = new ObservableCollection<Ladettaglio770>();
                            StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro LA...";
                            // This load receives AziendaStampa rather than the company of the
                            // loop; the loop below keeps only headers whose IdAzienda matches the
                            // company being printed.
                            provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out ListaLAStampa, out ListaLADettagliStampa);
                            if (ListaLAStampa != null && ListaLAStampa.Count > 0)
                            {
                                foreach (Latestata770 lastampa in ListaLAStampa.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.Progressivo))
                                {
                                    DatiPercipiente = provider.GetDatiAnagraficiPercipiente(lastampa.IdAnagrafica, AnnoRedditi);
                                    switch (AnnoRedditi)
                                    {
                                        case 2012:
                                            stampaLA2013(Pdf770, lastampa, ListaLADettagliStampa, aziendadastampare, DatiPercipiente);
                                            break;
                                        case 2013:
                                            stampaLA2014(Pdf770, lastampa, ListaLADettagliStampa, aziendadastampare, DatiPercipiente);
                                            break;
                                        case 2014:
                                            stampaLA2015(Pdf770, lastampa, ListaLADettagliStampa, aziendadastampare, DatiPercipiente);
                                            break;
                                    }
                                }
                            }
                        }
                        // quadro ST
                        if (swStampaST)
                        {
                            // carico l'elenco di tutte le ST per l'azienda
                            ListaST = new ObservableCollection<Quadrost>();
                            ListaST2 = new ObservableCollection<Quadrost2>();
                            StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro ST...";
                            // Both lists are replaced by the provider results for this company and
                            // year.
                            ListaST = provider.GetElencoST(aziendadastampare.Id, AnnoRedditi);
                            ListaST2 = provider.GetElencoST2(aziendadastampare.Id, AnnoRedditi);

                            if ((ListaST != null || ListaST.Count > 0) || (ListaST2 != null || ListaST2.Count > 0))
                            {
                                // creo la lista di id estinto per fare i cicli sul singolo quadro
                                ObservableCollection<int?> ListaProgressivi = new ObservableCollection<int?>(ListaST.Select(x => x.IdEstinto).Distinct());
                                // Adds IdEstinto values that appear only in ST2, so a value
                                // present in both lists gets a single pass.
                                foreach (int? x in ListaST2.Select(x => x.IdEstinto).Distinct())
                                {
                                    if (!ListaProgressivi.Contains(x)) ListaProgressivi.Add(x);
                                }

                                // Ascending order, with a null IdEstinto first, as the default
                                // comparer for int? sorts it.
                                foreach (int? idestinto in ListaProgressivi.OrderBy(x => x))
                                {
                                    switch (AnnoRedditi)
                                    {
                                        case 2012:
                                        case 2013:
                                        case 2014:
                                            // Each pass receives only the ST and ST2 rows of that
                                            // IdEstinto.
                                            stampaST(Pdf770, aziendadastampare, new ObservableCollection<Quadrost>(ListaST.Where(x => x.IdEstinto == idestinto)), new ObservableCollection<Quadrost2>(ListaST2.Where(x => x.IdEstinto == idestinto)), idestinto);
                                            break;
                                    }
                                }
                            }
                        }
                        // quadro SV
                        if (swStampaSV)
                        {
                            // carico l'elenco di tutte le SV per l'azienda
                            ListaSVStampa = new ObservableCollection<Quadrosv>();
                            StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SV...";
                            // Replaces the empty collection with the provider result for this
                            // company and year.
                            ListaSVStampa = provider.GetElencoSV(aziendadastampare.Id, AnnoRedditi);

                            if (ListaSVStampa != null || ListaSVStampa.Count > 0)
                            {
                                ObservableCollection<int?> ListaProgressivi = new ObservableCollection<int?>(ListaSVStampa.Select(x => x.IdEstinto).Distinct());

                                // One pass per distinct IdEstinto in ascending order, null first,
                                // each with only its own rows.
                                foreach (int? idestinto in ListaProgressivi.OrderBy(x => x))
                                {
                                    switch (AnnoRedditi)
                                    {
                                        case 2012:
                                        case 2013:
                                        case 2014:
                                            stampaSV(Pdf770, aziendadastampare, new ObservableCollection<Quadrosv>(ListaSVStampa.Where(x => x.IdEstinto == idestinto)), idestinto);
                                            break;
                                    }
                                }
                            }

                        }

                        // quadro SS
                        if (swStampaSS)
                        {
                            StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SS...";
                            ObservableCollection<Quadross> ListaSSStampa = provider.GetQuadriSS(aziendadastampare.Id, AnnoRedditi);
                            // The whole SS list goes once to the year routine, and only when it
                            // has rows.
                            if (ListaSSStampa != null && ListaSSStampa.Count != 0)
                            {
                                switch (AnnoRedditi)
                                {
                                    case 2012:
                                        stampaSS2013(Pdf770, aziendadastampare, ListaSSStampa);
                                        break;
                                    case 2013:
                                        stampaSS2014(Pdf770, aziendadastampare, ListaSSStampa);
                                        break;
                                    case 2014:
                                        stampaSS2015(Pdf770, aziendadastampare, ListaSSStampa);
                                        break;
                                }
                            }
                        }
                        // quadro SX
                        if (swStampaSX)
                        {
                            StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SX...";
                            DatiSX = provider.GetQuadroSX(aziendadastampare.Id, AnnoRedditi);
                            // The SX header is read by company and year, then its rows by the
                            // header Id; stampaSX is not chosen by year.
                            if (DatiSX != null)
                            {
                                ListaSXStampa = provider.GetRighiSX(DatiSX.Id);
                                stampaSX(Pdf770, aziendadastampare, DatiSX, ListaSXStampa);
                            }
                        }
                        // quadro SY
                        if (swStampaSY)
                        {
                            QuadroSY = new Quadrosy();
                            StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SY...";
                            QuadroSY = provider.GetQuadroSY(aziendadastampare.Id, AnnoRedditi);
                            // SY prints only when a record with a nonzero Id comes back.
                            if (QuadroSY != null && QuadroSY.Id != 0)
                            {
                                stampaSY(Pdf770, aziendadastampare, QuadroSY);
                            }
                        }
                    }
                }

            }

            StringaStampa = "Preparazione file Pdf...";
            // Merging runs only when at least one file was added to Pdf770.
            if (Pdf770.GetFileCount() != 0) Pdf770.MergeDocs();
            StringaStampa = "Apertura file Pdf...";
            // Hands the finished FilePdf to Varie.ProcessStart.
            Varie.ProcessStart(FilePdf);
        }
    }
}
