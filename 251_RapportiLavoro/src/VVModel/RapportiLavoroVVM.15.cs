/*
 * Manages several employment-relationship screens and actions of the view model: it searches and
 * opens a relationship, picks a severance-pay (TFR) option, starts UniLav transformation and
 * secondment dialogs, and handles incentive arrears and reports. It also computes apprentice
 * arrears in the background, runs extraordinary operations between activities, and reads and
 * writes extra SEA data. Most methods read or replace the shared current state (RapportoCorrente,
 * DipendenteCorrente, UCCorrente, RappIncentivi) and then swap the page shown through InfoPage and
 * ListaUC. Several methods expect RapportoCorrente and DipendenteCorrente to be loaded before they
 * are called.
 */
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaFormulario;
using LibreriaPaghe;
using Main;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        /// <summary>
        /// Filter predicate for the search list. A null item or a null filter hides the row. The
        /// match is a case-insensitive substring test on the employee name done through ToUpper, so
        /// an empty filter string shows every row.
        /// </summary>
        private Boolean ListaRicercaRapportiViewFiltro(object item)
        {
            RicercaRapporti dipendente = (RicercaRapporti)item;
            if (dipendente == null || FiltroRicercaRapporti == null)
                return false;
            return dipendente.RagionprineVaneDipendente.ToUpper().Contains(FiltroRicercaRapporti.ToUpper());
        }
        public void CaricaRapportoRicercaRapporti()
        {
            // The company is assigned only when it differs, so its setter runs only on a real
            // change.
            if (IdAziendaCorrente != RicercaRapportiCorrrente.IdAzienda)
                IdAziendaCorrente = RicercaRapportiCorrrente.IdAzienda;
            // Builds a skeleton employee and relationship from the selected search row, so that
            // the Ids needed by the full loads below are in place.
            DipendenteCorrente = new Dipendente();
            DipendenteCorrente.DatiAnagrafici = new Anagrafica();
            DipendenteCorrente.RapportiLavoro = new ObservableCollection<Rapportilavoro>();
            DipendenteCorrente.DatiAnagrafici.Id = RicercaRapportiCorrrente.IdAnagraficaDipendente;
            DipendenteCorrente.DatiAnagrafici.RagionprineVane = RicercaRapportiCorrrente.RagionprineVaneDipendente;
            DipendenteCorrente.DatiAnagrafici.CodiceFiscale = RicercaRapportiCorrrente.CodiceFiscaleDipendente;
            Rapportilavoro r = new Rapportilavoro();
            r.DataAnzianita = RicercaRapportiCorrrente.DataAnzianita;
            r.DataAssunzione = RicercaRapportiCorrrente.DataAssunzione;
            r.DataLicenziamento = RicercaRapportiCorrrente.DataLicenziamento;
            r.Id = RicercaRapportiCorrrente.IdRapportoLavoro;
            r.Stato = RicercaRapportiCorrrente.Stato;
            r.IdAzienda = RicercaRapportiCorrrente.IdAzienda;
            DipendenteCorrente.RapportiLavoro.Add(r);
            RapportoCorrente = r;
            // Replaces the partial personal data with the full record loaded by the same Id.
            DipendenteCorrente.DatiAnagrafici = GetAnagraficaCompleta(DipendenteCorrente.DatiAnagrafici.Id);
            // Swap the placeholder relationship for the full one loaded by bridator Id. That Id is
            // available only because RapportoCorrente was set to the placeholder just above.
            DipendenteCorrente.RapportiLavoro[0] = GetDatiCompletiRapportoLavoro(RapportoCorrente.Id);
            // Points RapportoCorrente at the fully loaded object, so it is not left on the
            // discarded placeholder.
            RapportoCorrente = DipendenteCorrente.RapportiLavoro[0];
            //aggiorno il dipendente

            UCAnagraficaPF ucanapf = new UCAnagraficaPF();
            ucanapf.DataContext = DipendenteCorrente.DatiAnagrafici;
            ucanapf.BtnRicercaAnagrafica.Visibility = Visibility.Hidden;
            ucanapf.CmbSesso.ItemsSource = ListaSesso;
            ucanapf.CmbComuniNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            ucanapf.CmbComuniResidenza.ItemsSource = RicercaComuneProvider.ListaComuni;
            ucanapf.CmbTipiIndirizzi.ItemsSource = GetTipiIndirizzi();
            // Country list for citizenship: the entry with catastale code Z000 is dropped and a
            // stateless (APOLIDE) entry is added at the end.
            List<Comuni> nazioni = RicercaComuneProvider.GetNazioni().Where(x => x.CodiceCatastale != "Z000").ToList();
            nazioni.Add(new Comuni() { CodiceCatastale = "Z999", Descrizione = "APOLIDE", CodiceIstat = 999 });
            ucanapf.CmbCittadinanza.ItemsSource = nazioni;
            InfoPage.VediPage<UCRapportoLavoroGestione>(ListaUC, this);
            // Reads the top of ListaUC after VediPage. If that page is not a
            // UCRapportoLavoroGestione, the as cast yields null.
            UCRapporto = ListaUC.Peek() as UCRapportoLavoroGestione;
            UCRapportoLavoroPrincipale ucr = new UCRapportoLavoroPrincipale();
            ucr.StackAnagrafe.Children.Add(ucanapf);
            UCCorrente = ucr;
        }
        private void EsciPageRapportiRicerca()
        {
            EsciPageRapportiRicercaCommand.Dispose();
            InfoPage.CambiaPage<UCRapportiLavoro>(ListaUC, this);
        }
        public void GestioneSceltaTfr()
        {
            // If the TFR choice page is already shown, the method returns, so the command and the
            // list are not created again.
            if (UCCorrente != null)
                if (UCCorrente.GetType() == typeof(UCRapportiSceltaTfr))
                    return;
            EsciPageSceltaTfrCommand = new DelegateCommand(o => EsciPageSceltaTfr(), o => true);
            ListaRicercaRapporti = new ObservableCollection<RicercaRapporti>();
            InfoPage.CambiaPage<UCRapportiSceltaTfr>(ListaUC, this);
        }
        public void CaricaDatiSceltaTfr(bool swsingola)
        {
            // When swsingola is false, null is passed instead of the current company Id.
            int? idazienda = null;
            if (swsingola)
                idazienda = IdAziendaCorrente;
            ListaRicercaRapporti = provider.GetSceltaTfr(idazienda);
        }
        private void EsciPageSceltaTfr()
        {
            EsciPageSceltaTfrCommand.Dispose();
            InfoPage.CambiaPage<UCRapportiLavoro>(ListaUC, this);
        }
        private void TrasformazioneUnilav()
        {
            // Resets the transformation, the XML errors and the secondment data before the dialog
            // opens. The last constructor argument is false here and true in DistaccoUnilav.
            TrasformazioneCorrente = new TrasfUnilav();
            ErroriXMLUnilav = string.Empty;
            DatiDistaccoCorrente = new DatiDistacco();
            WPFTrasformazione wtr = new WPFTrasformazione(this, AttivitaCorrente, false);
            wtr.ShowDialog();
        }
        private void DistaccoUnilav()
        {
            // Same as TrasformazioneUnilav, except that DatiDistaccoCorrente is not reset and the
            // dialog opens in secondment mode.
            TrasformazioneCorrente = new TrasfUnilav();
            ErroriXMLUnilav = string.Empty;
            WPFTrasformazione wtr = new WPFTrasformazione(this, AttivitaCorrente, true);
            wtr.ShowDialog();
        }
        public void StoricoProroghe()
        {
            WPFStoricoProroghe wshp = new WPFStoricoProroghe(RapportoCorrente);
            wshp.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            wshp.ShowDialog();
            // Reloads the relationship after the dialog closes, whatever the dialog returned, so
            // changes made to extensions are shown.
            AggiornaRapportoLavoro();
        }

        /// <summary> Se proviene da WPFArretratiTRIE passo int, se no passo codindo
        /// </summary>
        internal void ArretratiTrie(string codiceincentivo)
        {
            bool swAbil = false;
            // The window opens only for codes accepted by Varie.IncentivoCompreso. For any other
            // code, nothing happens.
            if (Varie.IncentivoCompreso(codiceincentivo))
                swAbil = true;
            if (!swAbil) return;
            // Loads the incentive rows for this code before the window opens, so the window works
            // on current RappIncentivi.
            caricaincentivi(codiceincentivo);
            WPFArretratiTRIE wTRIE = new WPFArretratiTRIE(this, codiceincentivo);
            wTRIE.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            wTRIE.ShowDialog();
        }
        /// <summary> Aggiorna RappIncentivo
        /// </summary>
        public void AggiornaIncentivo()
        {
            if (RappIncentivo == null) return;
            provider.AggiornaRapportoIncentivo(RappIncentivo);
            // Reloads the list for the code of the saved row, so RappIncentivi shows the update.
            caricaincentivi(RappIncentivo.Codice);
        }
        /// <summary> imposta RappIncentivi
        /// </summary>
        private void caricaincentivi(string codiceincentivo)
        {
            // Loads only the rows of the current relationship that have the given incentive code.
            RappIncentivi = provider.GetRapportoIncentivo(RapportoCorrente.Id, codiceincentivo);
        }
        internal void StampaIncentivo(string codiceincentivo)
        {
            List<ParametriReport> liparam = new List<ParametriReport>();
            liparam.Add(new ParametriReport() { Nome = "Anno", Valore = AnnoCorrente.ToString() });
            liparam.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaFiltro.RagionprineVane });
            liparam.Add(new ParametriReport() { Nome = "Dipendente", Valore = DipendenteCorrente.DatiAnagrafici.RagionprineVane });
            decimal arretrati = 0;
            // Arrears default to 0. If the code matches both incentive slots, the second slot's
            // value wins, because it is checked last.
            if (codiceincentivo == RapportoCorrente.IncentivoTipo && RapportoCorrente.IncentivoArretrati.HasValue)
                arretrati = RapportoCorrente.IncentivoArretrati.Value;
            if (codiceincentivo == RapportoCorrente.IncentivoTipo2 && RapportoCorrente.IncentivoArretrati2.HasValue)
                arretrati = RapportoCorrente.IncentivoArretrati2.Value;
            liparam.Add(new ParametriReport() { Nome = "Arretrati", Valore = arretrati.ToString() });

            // The report prints RappIncentivi as its data, so that list should already hold the
            // rows for this code.
            ElsatixRepo db = new ElsatixRepo("RapportiLavoro", RappIncentivi, "ElencoTrie.rdlc", liparam);
            db.ShowDialog();
        }
        internal void CancellaRappIncentivo()
        {
            // Deletes by row Id, then reloads the list for the deleted row's code.
            provider.CancellaRappIncentivo(RappIncentivo.Id);
            caricaincentivi(RappIncentivo.Codice);
        }
        internal void CalcoloArretratiIncentivo(string codiceincentivo)
        {
            decimal arretrati = 0;
            int decorrenzaincentivo = 0;
            int anno = 0;
            int mese = 0;
            // Picks the incentive slot. Any code that does not match IncentivoTipo falls to the
            // second slot.
            if (RapportoCorrente.IncentivoTipo == codiceincentivo)
            {
                arretrati = RapportoCorrente.IncentivoArretrati.ToDecimal();
                decorrenzaincentivo = RapportoCorrente.IncentivoDecorrenza.ToInt();
            }
            else
            {
                arretrati = RapportoCorrente.IncentivoArretrati2.ToDecimal();
                decorrenzaincentivo = RapportoCorrente.IncentivoDecorrenza2.ToInt();
            }
            // Splits the start value: for 32024, mese gets 2024 and anno gets 3.
            mese = decorrenzaincentivo % 10000;
            anno = decorrenzaincentivo / 10000;
            DateTime dtass = RapportoCorrente.DataAssunzione;
            // A date of transformation to open-ended contract, when set and nonzero, replaces the
            // hiring date as the start date.
            if (!RapportoCorrente.DataTrasformazioneTI.IsNullOrZero()) dtass = RapportoCorrente.DataTrasformazioneTI.Value;
            // Confirmation is asked only when arrears already exist. With zero arrears, the
            // recalculation runs without asking.
            if (arretrati != 0)
            {
                if (MessageBox.Show("Confermi il ricalcolo degli arretrati " + codiceincentivo + "?",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            // With the split above, 32024 gives annoass 2024 and meseass 2, the month before the
            // start. For 12024, meseass becomes 0 and wraps to 12 of 2023.
            int annoass = mese;
            int meseass = anno - 1;
            if (meseass == 0) { meseass = 12; annoass -= 1; }
            arretrati = provider.CalcoloArretratiIncentivo(RapportoCorrente, dtass, meseass, annoass, codiceincentivo);
            // The result is written back into the same slot that was read, then the relationship
            // is saved and the list is reloaded.
            if (RapportoCorrente.IncentivoTipo == codiceincentivo)
                RapportoCorrente.IncentivoArretrati = arretrati;
            else
                RapportoCorrente.IncentivoArretrati2 = arretrati;
            AggiornaRapportoLavoro();
            caricaincentivi(codiceincentivo);

        }
        public void ArretratiApprendisti()
        {
            // Reentry guard. The flag stays set until the dialog is cancelled or calcarretrati
            // ends, whether it finds no data, succeeds or throws, so a second start is ignored
            // meanwhile.
            if (swcalcoloarretraticig) return;
            swcalcoloarretraticig = true;
            DlgApprendisti dlg = new DlgApprendisti();
            dlg.Anno = InfoGlobali.AnnoCorrente;
            dlg.Mese = InfoGlobali.MeseCorrente;
            dlg.swSingola = false;
            WPFArretratiApprendisti wap = new WPFArretratiApprendisti(dlg);
            if (!wap.ShowDialog())
            {
                swcalcoloarretraticig = false;
                return;
            }

            BackgroundWorker worker = new BackgroundWorker();
            // Year and month are copied out of the dialog before the worker starts.
            int[] annomese = new int[2] { dlg.Anno, dlg.Mese };
            worker.DoWork += (x, y) =>
            {
                int? idazienda = (int?)null;
                // Without the single-company option, null is passed, so no company is selected.
                if (dlg.swSingola)
                    idazienda = AziendaFiltro.Id;
                calcarretrati(idazienda, annomese);
            };
            worker.RunWorkerAsync();


        }
        /// <summary>
        /// Runs on the BackgroundWorker thread.
        /// </summary>
        private void calcarretrati(int? idazienda, int[] annomese)
        {
            try
            {
                ObservableCollection<ArretratoApprendisti> lista = provider.ArretratiApprendisti(idazienda, annomese[0], annomese[1]);
                if (lista.Count == 0)
                {
                    swcalcoloarretraticig = false;
                    MessageBox.Show("Nessun arretrato da versare");
                    return;
                }
                // Writes to a fixed temp file, which each run overwrites. Rows are sorted by
                // company and then by employee, in fixed-width columns of 35, 35, 10, 10 and 10
                // characters.
                string fn = System.IO.Path.GetTempPath() + "apprendisti.txt";
                StreamWriter sr = new StreamWriter(fn);
                foreach (var el in lista.OrderBy(x => x.Azienda).ThenBy(x => x.Dipendente))
                    sr.WriteLine(el.Azienda.PadRight(35) + el.Dipendente.PadRight(35) + el.Imponibile.ToString().PadRight(10) + el.Aliquota.ToString().PadRight(10) + el.Imposta.ToString().PadRight(10));
                sr.Flush();
                sr.Close();
                // Opens the finished text file through Varie.ProcessStart.
                Varie.ProcessStart(fn);
            }
            catch (Exception ex)
            {
                swcalcoloarretraticig = false;
                throw ex;
            }
            swcalcoloarretraticig = false;
        }

        public void OperazioniStraordinarie()
        {
            WPFOperazioniStraordinarie wos = new WPFOperazioniStraordinarie(this);
            wos.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            // Today is set before the dialog opens, so it is the default operation date.
            DataOperazione = DateTime.Today;
            if (wos.ShowDialog() == true)
                if (provider.ControllaCongruitaOS(IdAttivitaCedente, IdAttivitaDestinazione))
                {
                    Mouse.OverrideCursor = Cursors.Wait;
                    provider.OperazioniStraordinarie(IdAttivitaCedente, AziendaFiltro.Id, IdAttivitaDestinazione.Value, AnnoCorrente, DataOperazione);
                    CaricaDati();
                    MessageBox.Show("Operazione effettuata con successo");
                    Mouse.OverrideCursor = Cursors.Arrow;
                }
                else
                    MessageBox.Show("Impossibile effettuare l'operazione. Assicurarsi che sull'attività di destinazione siano presenti tutti i contratti dell'attività di origine");
        }
        private void DatiAggiuntiviSEA()
        {
            if (UCCorrente != null)
                if (UCCorrente.GetType() == typeof(UCDatiAggiuntiviSEA))
                    return;
            // The SEA page opens only for a saved relationship and a saved employee, both with
            // nonzero Ids.
            if (!(RapportoCorrente.Id != 0 && DipendenteCorrente.DatiAnagrafici != null && DipendenteCorrente.DatiAnagrafici.Id != 0)) return;
            UCDatiAggiuntiviSEA ua = new UCDatiAggiuntiviSEA(this);
            UCCorrente = ua;
        }
        internal void GetDatiAggiuntivi()
        {
            // Ids are padded to ten digits, for example 42 becomes "0000000042". These keys are
            // matched against the Codice column of the parameter tables.
            string sIdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id.ToString("0000000000");
            string sIdRapporto = RapportoCorrente.Id.ToString("0000000000");
            // Vehicles and languages belong to the employee and are matched by prefix. The SEARL
            // row belongs to the relationship and must match exactly.
            ListaVeicoli = new ObservableCollection<Veicoli>(TabellaParametri.LetturaTabella<Veicoli>("SEAANAVEIC", new Veicoli()).Where(x => x.Codice.StartsWith(sIdAnagrafica)));
            ListaLingue = new ObservableCollection<LingueConosciute>(TabellaParametri.LetturaTabella<LingueConosciute>("SEAANALANG", new LingueConosciute()).Where(x => x.Codice.StartsWith(sIdAnagrafica)));
            DatiSEA = TabellaParametri.LetturaTabella<DatiAggiuntiviSEA>("SEARL", new DatiAggiuntiviSEA()).FirstOrDefault(x => x.Codice == sIdRapporto);
            // When no SEA row exists yet, a new one keyed by the relationship is created in memory
            // only.
            if (DatiSEA == null)
                DatiSEA = new DatiAggiuntiviSEA() { Codice = sIdRapporto, Descrizione = string.Empty };

        }
        internal void AggiornaDatiAggiuntiviVeicolo()
        {
            // The key is the padded employee Id followed by the plate, so the prefix filter in
            // GetDatiAggiuntivi finds it.
            VeicoloCorrente.Codice = DipendenteCorrente.DatiAnagrafici.Id.ToString("0000000000") + VeicoloCorrente.Targa;
            VeicoloCorrente.Descrizione = string.Empty;
            TabellaParametri.AggiornaTabella(VeicoloCorrente, "SEAANAVEIC");
        }
        internal void CancellaDatiAggiuntiviVeicolo()
        {
            TabellaParametri.CancellaTabella(VeicoloCorrente.Id);
        }
        internal void AggiornaDatiAggiuntiviLingua()
        {
            // The language key is the padded employee Id alone, which also matches the prefix
            // filter.
            LinguaCorrente.Codice = DipendenteCorrente.DatiAnagrafici.Id.ToString("0000000000");
            LinguaCorrente.Descrizione = string.Empty;
            TabellaParametri.AggiornaTabella(LinguaCorrente, "SEAANALANG");
        }
        internal void CancellaDatiAggiuntiviLingua()
        {
            // Deletes by table row Id, not by Codice.
            TabellaParametri.CancellaTabella(LinguaCorrente.Id);
        }

    }
}
