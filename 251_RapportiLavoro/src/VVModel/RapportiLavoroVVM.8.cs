/*
 * Recalculates ANF amounts month by month over the range held in RicalcoloAnf, then totals the
 * per-month differences that enable and feed RateoRicalcoloAnf. Without a selected
 * RapportolavoroanfCorrente the amount comes from the employee's family nucleus; with one, it
 * comes from that record's fixed amounts and covers only months that have a payslip. Months are
 * walked as yyyymm integers, and December rolls into January of the next year. The same partial
 * class also loads, creates and saves yearly income records through provider. It builds a grid of
 * dependants at runtime, with fields bound to their tax-load rows, and GestioneAttivita prepares
 * the variants panel with lookup tables and activity defaults.
 */
using System;
using System.Linq;
using System.Windows;

using System.Windows.Controls;
using System.Windows.Data;
using System.Collections.Generic;

using RapportiLavoro;
using RapportiLavoro.Model;
using RapportiLavoro.DataAccess;
using LibreriaPaghe;
using GestioneAnagrafica.DataAccess;
using Controlli;

using GestioneAnagrafica.VVModel;
using Unilav.DataAccess;
using Unilav.Model;
using LibreriaPaghe.Model;
using GestioneAnagrafica.Model;
using Libreria;
using RapportiLavoro.DataAccess.Function;
using System.IO;
using CalcoloCedolini.VVModel;
using CalcoloCedolini.DataAccess;
using System.Windows.Threading;
using System.Data.SqlTypes;
using Unilav.VVModel;
using Libreria.GestioneRiferimenti;
using CalcoloCedolini.Model;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        #region Ricalcolo Anf
        /// <summary>
        /// Checks the range, passes RicalcoloAnf to provider.PrendiMesiAnf, then writes
        /// ImportoCalcolato (and ImportoCalcolatoDL79) on the rows of RicalcoloAnf.ListaMesi. Last,
        /// it sums Differenza and DifferenzaDL79 across those rows; CanRateoRicalcoloAnf and
        /// RateoRicalcoloAnf read these totals.
        /// </summary>
        internal void RicalcolaAnf()
        {
            // Each failed check only clears this flag, so a single error message covers every bad
            // parameter.
            bool swCorrect = true;
            Decimal? Anf;
            Decimal? AnfDL79;
            String TemplateNote;
            Int32 AssegniDL79;
            Int32 FigliDL79;
            int DaData, AData;

            //Calcolo base per anf
            if (RapportolavoroanfCorrente == null)
            {
                // Months must be 1 to 12, AnnoDa must be nonzero and not after AnnoA, and within
                // one year MeseDa must not pass MeseA; for example 2023/11 to 2023/03 is rejected.
                if (RicalcoloAnf.MeseDa == 0 || RicalcoloAnf.MeseDa > 12) swCorrect = false;
                if (RicalcoloAnf.MeseA == 0 || RicalcoloAnf.MeseA > 12) swCorrect = false;
                if (RicalcoloAnf.AnnoDa == 0 || RicalcoloAnf.AnnoDa > RicalcoloAnf.AnnoA) swCorrect = false;
                if (RicalcoloAnf.AnnoDa == RicalcoloAnf.AnnoA && RicalcoloAnf.MeseDa > RicalcoloAnf.MeseA) swCorrect = false;
                if (!swCorrect)
                {
                    MessageBox.Show("Controllare i parametri di calcolo!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                provider.PrendiMesiAnf(rapportolavoroanfcorrente.IdAnagrafica.Value, rapportolavoroanfcorrente.IdAziendaEnte.Value, RicalcoloAnf);

                // yyyymm encoding: 2023 and 11 give 202311. Because the month is below 100, plain
                // integer comparison orders these values by date.
                DaData = RicalcoloAnf.AnnoDa * 100 + RicalcoloAnf.MeseDa;
                AData = RicalcoloAnf.AnnoA * 100 + RicalcoloAnf.MeseA;

                int mese = 0;
                int anno = 0;

                for (int Data = DaData; Data <= AData;)
                {
                    mese = Data % 100;
                    anno = Data / 100;

                    // A fresh nucleus is built for every month, for the current employee and that
                    // month's year. Only the Anf output is used here; the note, DL79 counts and
                    // DL79 amount are discarded.
                    NucleoFamiliare nucleo = new NucleoFamiliare(DipendenteCorrente.DatiAnagrafici.Id, anno);
                    nucleo.CalcoloAnf(mese, out Anf, out TemplateNote, out AssegniDL79, out FigliDL79, out AnfDL79);
                    // Months with no computed amount are left as they are, so an existing row
                    // keeps bridator previous ImportoCalcolato.
                    if (Anf.HasValue)
                    {
                        // Rows are matched on year and month; a missing month gets a new row
                        // appended, so later months find it.
                        MesiAnf mesecorrente = RicalcoloAnf.ListaMesi.FirstOrDefault(x => x.Anno == anno && x.Mese == mese);
                        if (mesecorrente == null)
                        {
                            mesecorrente = new MesiAnf() { Mese = mese, Anno = anno };
                            RicalcoloAnf.ListaMesi.Add(mesecorrente);
                        }
                        // Amounts are prorated on a 26-day basis. An Anf of 130 with Giorni 13
                        // gives 130 / 26 * 13 = 65.00, while Giorni 0 or 26 and above keep the
                        // full amount.
                        if (mesecorrente.Giorni != 0 && mesecorrente.Giorni < 26) Anf = Math.Round(Anf.Value / 26 * mesecorrente.Giorni, 2);
                        mesecorrente.ImportoCalcolato = Anf.Value;
                    }

                    // December steps to January of the next year; any other month just increments.
                    if (mese == 12) Data = (anno + 1) * 100 + 1;
                    else Data++;
                }
            }
            else
            {
                if (RicalcoloAnf.MeseDa == 0 || RicalcoloAnf.MeseDa > 12) swCorrect = false;
                if (RicalcoloAnf.MeseA == 0 || RicalcoloAnf.MeseA > 12) swCorrect = false;
                if (RicalcoloAnf.AnnoDa == 0 || RicalcoloAnf.AnnoDa > RicalcoloAnf.AnnoA) swCorrect = false;
                if (RicalcoloAnf.AnnoDa == RicalcoloAnf.AnnoA && RicalcoloAnf.MeseDa > RicalcoloAnf.MeseA) swCorrect = false;
                if (RicalcoloAnf.AnnoDa == RicalcoloAnf.AnnoA && RicalcoloAnf.MeseDa > RicalcoloAnf.MeseA) swCorrect = false;

                DaData = RicalcoloAnf.AnnoDa * 100 + RicalcoloAnf.MeseDa;
                AData = RicalcoloAnf.AnnoA * 100 + RicalcoloAnf.MeseA;

                // MeseInizio and MeseFine are read as month followed by a four-digit year: 32023 %
                // 10000 gives 2023 and 32023 / 10000 gives 3, so data_da becomes 202303 and is
                // comparable with DaData.
                int data_da = RapportolavoroanfCorrente.MeseInizio % 10000 * 100 + (RapportolavoroanfCorrente.MeseInizio / 10000);
                int data_a = RapportolavoroanfCorrente.MeseFine % 10000 * 100 + (RapportolavoroanfCorrente.MeseFine / 10000);

                if (DaData < data_da || AData > data_a || (AData < DaData)) swCorrect = false;
                if (!swCorrect)
                {
                    MessageBox.Show("Controllare i parametri di calcolo!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                provider.PrendiMesiAnf(rapportolavoroanfcorrente.IdAnagrafica.Value, rapportolavoroanfcorrente.IdAziendaEnte.Value, RicalcoloAnf);
                int mese = 0;
                int anno = 0;

                int Data = DaData;
                Decimal ImportoGiorni = RapportolavoroanfCorrente.Importo;
                // The months are compared with Data through Contains, so they must be in the same
                // yyyymm form. Months without a payslip are skipped but the loop still advances
                // past them.
                List<int> mesi_cedolini = provider.GetMesiCedoliniANF(RapportolavoroanfCorrente.IdAnagrafica.Value, RapportolavoroanfCorrente.IdAziendaEnte.Value, DaData, AData);

                while (Data <= AData)
                {
                    mese = Data % 100;
                    anno = Data / 100;

                    if (mesi_cedolini.Contains(Data))
                    {
                        MesiAnf mesecorrente = RicalcoloAnf.ListaMesi.FirstOrDefault(x => x.Anno == anno && x.Mese == mese);
                        if (mesecorrente == null)
                        {
                            // In day-recalculation mode, months with no existing row are skipped
                            // rather than created. The step must be repeated here because continue
                            // bypasses the step at the bottom of the loop; without it the loop
                            // would never end.
                            if (RicalcoloAnf.swRicalcoloGiorni)
                            {
                                if (mese == 12) Data = (anno + 1) * 100 + 1;
                                else Data++;
                                continue;
                            }
                            mesecorrente = new MesiAnf() { Mese = mese, Anno = anno };
                            RicalcoloAnf.ListaMesi.Add(mesecorrente);
                        }
                        ImportoGiorni = RapportolavoroanfCorrente.Importo;
                        // Days are recomputed through a separate payslip calculation only when not
                        // already 26. The new value is stored on the row and drives the proration
                        // just below.
                        if (mesecorrente.Giorni != 26 && RicalcoloAnf.swRicalcoloGiorni) mesecorrente.Giorni = RicalcolaGiorniAnf(mesecorrente);
                        // Same 26-day proration as the other branch: an Importo of 52 with 20 days
                        // gives 52 / 26 * 20 = 40.00.
                        if (mesecorrente.Giorni != 0 && mesecorrente.Giorni < 26) ImportoGiorni = Math.Round(ImportoGiorni / 26 * mesecorrente.Giorni, 2);
                        // Zero days with CIG hours yields 0. Zero days without CIG hours keeps the
                        // full amount, because the proration above skips Giorni 0.
                        if (mesecorrente.Giorni == 0 && mesecorrente.OreCIG != 0) ImportoGiorni = 0;
                        mesecorrente.ImportoCalcolato = ImportoGiorni;

                        // The DL79 amount is computed only when the record's ImportoDL79 is
                        // neither null nor zero, with the same proration and CIG rule. Otherwise
                        // ImportoCalcolatoDL79 on the row is left as it was.
                        if (!FunzioniNumeriche.IsNullOrZero(RapportolavoroanfCorrente.ImportoDL79))
                        {
                            ImportoGiorni = RapportolavoroanfCorrente.ImportoDL79.Value;
                            if (mesecorrente.Giorni != 0 && mesecorrente.Giorni < 26) ImportoGiorni = Math.Round(ImportoGiorni / 26 * mesecorrente.Giorni, 2);
                            if (mesecorrente.Giorni == 0 && mesecorrente.OreCIG != 0) ImportoGiorni = 0;
                            mesecorrente.ImportoCalcolatoDL79 = ImportoGiorni;
                        }
                    }
                    
                    if (mese == 12) Data = (anno + 1) * 100 + 1;
                    else Data++;
                }
            }
            // The totals cover every row in ListaMesi, including rows outside the recalculated
            // range and rows skipped in this pass.
            RicalcoloAnf.Differenza = RicalcoloAnf.ListaMesi.Sum(x => x.Differenza);
            RicalcoloAnf.DifferenzaDL79 = RicalcoloAnf.ListaMesi.Sum(x => x.DifferenzaDL79);
        }

        private int RicalcolaGiorniAnf(MesiAnf datimese)
        {
            // A separate payslip calculation is built in external-call mode for the month, and
            // only bridator GiorniAnf is used. GiorniAnf must have a value after CalcolaTempi, or
            // .Value throws.
            CalcoloCedoliniProvider providercalcolo = new CalcoloCedoliniProvider();
            // The calendar year and month are set equal to the processing month, and the company
            // is loaded from IdAziendaCorrente, which must have a value.
            CalcoloCedoliniVVM cedoliniVVM = new CalcoloCedoliniVVM(providercalcolo);
            cedoliniVVM.swRichiamoEsterno = true;
            cedoliniVVM.AnnoCorrente = datimese.Anno;
            cedoliniVVM.MeseCorrente = datimese.Mese;
            cedoliniVVM.AnnoCalendario = cedoliniVVM.AnnoCorrente;
            cedoliniVVM.MeseCalendario = cedoliniVVM.MeseCorrente;
            cedoliniVVM.AziendaCorrente = RicercaAziendaProvider.GetAzienda(IdAziendaCorrente.Value);
            // The payslip named by the row's IdCedolini is loaded before CalcolaTempi, which then
            // fills CedolinoCorrente.
            cedoliniVVM.CaricaCedolinoEsterno(datimese.IdCedolini);
            cedoliniVVM.CalcolaTempi();
            return cedoliniVVM.CedolinoCorrente.GiorniAnf.Value;
        }

        /// <summary>
        /// After a Yes/No confirmation, creates the instalment in one of two ways. Without a
        /// selected ANF record it writes a single instalment of the total difference. With one, it
        /// hands the whole RicalcoloAnf to provider.AggiornaCedolinianf for that record.
        /// </summary>
        private void RateoRicalcoloAnf()
        {
            if (System.Windows.MessageBox.Show("Confermi la creazione dei ratei?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            //Rateo richiesto direttamente da rapportolavorovarianti
            if (RapportolavoroanfCorrente == null)
            {
                // Defaults to the global current period. Answering No moves one month ahead with
                // year rollover, so 12/2023 becomes 1/2024.
                int anno = InfoGlobali.AnnoCorrente;
                int mese = InfoGlobali.MeseCorrente;
                if (System.Windows.MessageBox.Show("Lo creo nel mese corrente?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                {
                    mese++;
                    if (mese > 12)
                    {
                        mese = 1;
                        anno++;
                    }
                }

                // Only Differenza is passed on this path; DifferenzaDL79 is not.
                provider.CreaRateoANF(RapportoCorrente.Id,anno,mese,RicalcoloAnf.Differenza);
            }
            else
            {
                //Rateo chiamato tramite ricalcolo
                provider.AggiornaCedolinianf(RapportolavoroanfCorrente.Id, RicalcoloAnf);
            }
        }

        /// <summary>
        /// Enables the instalment command only when a recalculation exists and at least one of its
        /// two totals is nonzero.
        /// </summary>
        private bool CanRateoRicalcoloAnf()
        {
            if (RicalcoloAnf == null)
                return false;
            return RicalcoloAnf.Differenza != 0 || RicalcoloAnf.DifferenzaDL79 != 0;
        }
        #endregion

        #region Redditi
        /// <summary>
        /// Pass-through that stores a new amount for the row with the given id through provider.
        /// </summary>
        internal void CambiaValoreCedolinianf(int id, Decimal importo)
        {
            provider.CambiaValoreCedolinianf(id, importo);
        }
        /// <summary>
        /// Shows the income dialog for the current year. If provider has no record for that year, a
        /// new unsaved record is prefilled with year and employee. The dialog is modal, so the
        /// method returns only after it closes.
        /// </summary>
        private void MostraRedditi()
        {
            // Generazione del reddito
            WPFRedditi wPFRedditi = new WPFRedditi(this);
            
            AnnoDatoReddito = AnnoCorrente;
            RedditoCorrente = provider.GetReddito(DipendenteCorrente, AnnoCorrente);
            if (RedditoCorrente == null)
            {
                //Settaggio default reddito
                RedditoCorrente = new Anagraficaredditi();
                RedditoCorrente.Anno = AnnoCorrente;
                RedditoCorrente.IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id;
            }
            wPFRedditi.ShowDialog();
        }
        /// <summary>
        /// Saves RedditoCorrente first. Then, if the employment record is waiting for ANF
        /// documentation, it offers to clear that flag; on Yes the employment record is saved
        /// again. A null flag counts as not waiting.
        /// </summary>
        public void AggiornaReddito()
        {
            provider.AggiornaReddito(RedditoCorrente);
            
            //Svuoto Attesa documentazione ANF
            if (RapportoCorrente.swAttesaDocumentazioneAnf.GetValueOrDefault())
            {
                if (MessageBox.Show("Rimuovere l'attesa documentazione ANF per il dipendente?", Libreria.InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo) == MessageBoxResult.Yes)
                {
                    RapportoCorrente.swAttesaDocumentazioneAnf = false;
                    provider.AggiornaRapportiLavoro(DipendenteCorrente, RapportoCorrente);
                }
            }
        }
        /// <summary>
        /// Deletes the income record currently shown, through provider.
        /// </summary>
        public void CancellaReddito()
        {
            provider.CancellaReddito(RedditoCorrente);
        }

        /// <summary>
        /// Asks for a year; cancelling or entering 0 stops. An existing year only switches
        /// AnnoDatoReddito after confirmation and leaves RedditoCorrente as it is. A new year is
        /// added to ListaAnniDatiRedditi and gets an unsaved record, which is stored only by
        /// AggiornaReddito.
        /// </summary>
        internal void NuovoReddito()
        {
            InputBox inputBox = new InputBox("Imposta l'anno", TipoTexbox.Intero, 4);
            inputBox.ShowDialog();
            if (inputBox.DialogResult == false) return;
            int Anno = Convert.ToInt16(inputBox.Valore);
            if (Anno == 0) return;
            Anagraficaredditi newreddito = provider.GetReddito(DipendenteCorrente,Anno);
            if (newreddito != null)
            {
                MessageBoxResult result = MessageBox.Show("Dati già presenti per l'anno richiesto, vuoi visualizzarli?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (result == MessageBoxResult.No) return;
                AnnoDatoReddito = Anno;
            }
            else
            {
                ListaAnniDatiRedditi.Add(Anno);
                AnnoDatoReddito = Anno;
                RedditoCorrente = new Anagraficaredditi();
                RedditoCorrente.IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id;
                RedditoCorrente.Anno = Anno;
            }
        }

        /// <summary>
        /// Reloads from provider the list of years that have income data for the current employee.
        /// </summary>
        internal void CaricaAnniRedditi()
        {
            ListaAnniDatiRedditi=provider.GetAnniDatiRedditi(DipendenteCorrente);
        }
        #endregion

        #region NucleoAnnuale

        /// <summary>
        /// Returns the first tax-load row for the given family member, or null when none exists.
        /// </summary>
        private Anagraficacarichi GetCarico(Anagraficafamiliari familiare)
        {
            Anagraficacarichi carico = ListaAnagraficaCarichi.FirstOrDefault(x => x.IdFamiliare == familiare.Id);
            return carico;
        }

        /// <summary>
        /// Rebuilds the annual dependants grid inside the family user control and creates, with a
        /// default load, any missing tax-load row. The default is 100, or 50 when the spouse's row
        /// has a load other than 100, or 0 for the two LicenzaUso values checked. The default
        /// applies only to rows created here.
        /// </summary>
        private void CostruisciCarichiAnnuali()
        {
            Int32 impostazioneistatColf= 100;
            if (NucleoFamiliareCorrente == null) return;
            Decimal carico = 100;
            // The first family member with relation code "C" is taken as the spouse.
            Anagraficafamiliari coniuge = NucleoFamiliareCorrente.FirstOrDefault(x => x.Relazione.Codice == "C");
            if (coniuge != null)
            {
                Anagraficacarichi carichi = ListaAnagraficaCarichi.FirstOrDefault(x => x.IdFamiliare == coniuge.Id);
                // Il criterio di riparto dell’eventuale carico fiscale complessivo del minore tra i genitori non e’ rilevabile dal VF per cui non e’ possibile procedere all’ interrogazione
                if (carichi != null && carichi.CaricoFiscale != impostazioneistatColf) carico=50;
            }
            if (Convert.ToInt16(InfoGlobali.LicenzaUso) == 636 || Convert.ToInt16(InfoGlobali.LicenzaUso) == 834) carico = 0;

            // Nothing is built without a nucleus or a loaded tax-load list.
            if (ListaAnagraficaCarichi == null) return;
            // When UCCorrente is another control, the cast gives null; the header is still created
            // but never shown.
            UCRapportiLavoroFamiliari ucrapportilavoroFamiliari = UCCorrente as UCRapportiLavoroFamiliari;
            // Header cells are 120 wide like the row cells below, so the columns line up.
            System.Windows.Controls.StackPanel stkintestazioni = new System.Windows.Controls.StackPanel();
            stkintestazioni.Orientation = Orientation.Horizontal;
            Controlli.Grid grdfamiliare = new Controlli.Grid() { Width = 120 };
            System.Windows.Controls.Label lblintestazioni = new System.Windows.Controls.Label() { Content = "Familiare", HorizontalAlignment = HorizontalAlignment.Center };
            grdfamiliare.Children.Add(lblintestazioni);
            stkintestazioni.Children.Add(grdfamiliare);
            Controlli.Grid grdcarich = new Controlli.Grid() { Width = 120 };
            System.Windows.Controls.Label lblintestazionico = new System.Windows.Controls.Label() { Content = "Carico Fiscale", HorizontalAlignment = HorizontalAlignment.Center };
            grdcarich.Children.Add(lblintestazionico);
            stkintestazioni.Children.Add(grdcarich);
                
            if (anfVisible == Visibility.Visible) {
                Controlli.Grid grdesclanf = new Controlli.Grid() { Width = 120 };
                System.Windows.Controls.Label lblnoanf= new System.Windows.Controls.Label() { Content = "No ANF", HorizontalAlignment = HorizontalAlignment.Center };
                grdesclanf.Children.Add(lblnoanf);
                stkintestazioni.Children.Add(grdesclanf); }
            Controlli.Grid grddataini = new Controlli.Grid() { Width = 120 };
            System.Windows.Controls.Label lblintestazioniinizio = new System.Windows.Controls.Label() { Content = "Dalla Data", HorizontalAlignment = HorizontalAlignment.Center };
            grddataini.Children.Add(lblintestazioniinizio);
            stkintestazioni.Children.Add(grddataini);
            Controlli.Grid grddatafin = new Controlli.Grid() { Width = 120 };
            System.Windows.Controls.Label lblintestazionifine = new System.Windows.Controls.Label() { Content = "Alla Data", HorizontalAlignment = HorizontalAlignment.Center };
            grddatafin.Children.Add(lblintestazionifine);
            stkintestazioni.Children.Add(grddatafin);
            System.Windows.Controls.StackPanel stkrighe = new System.Windows.Controls.StackPanel()
            {
                Orientation = Orientation.Vertical
            };

            if (ucrapportilavoroFamiliari != null)
            {
                // Clearing first means repeated calls replace the grid instead of stacking copies.
                ucrapportilavoroFamiliari.stkdatiannualinucleo.Children.Clear();
                ucrapportilavoroFamiliari.stkdatiannualinucleo.Children.Add(stkintestazioni);

                foreach (Anagraficafamiliari famiglia in NucleoFamiliareCorrente)
                {
                    Anagraficacarichi carichiFamilia = GetCarico(famiglia);
                    // A missing row is created with the default load and saved at once. It is then
                    // added to ListaAnagraficaCarichi, so GetCarico finds it on the next rebuild.
                    if (carichiFamilia == null)
                    {                        
                        carichiFamilia = new Anagraficacarichi();
                        carichiFamilia.DatiAnnuali = DatiAnnualiCorrenti;
                        carichiFamilia.IdFamiliare = famiglia.Id;
                        carichiFamilia.CaricoFiscale = carico;
                        provider.AggiornaAnagraficaCarichi(carichiFamilia);
                        ListaAnagraficaCarichi.Add(carichiFamilia);
                    }
                    Controlli.StackPanel stkriga= new Controlli.StackPanel() { Orientation = Orientation.Horizontal };
                    Controlli.Label lblfamiliare = new Controlli.Label() { Content = famiglia.DatiAnagrafici.RagionprineVane, Width = 120, HorizontalAlignment = HorizontalAlignment.Center };
                    Controlli.Grid grdfamigliare = new Controlli.Grid() { Width = 120 ,};
                    stkriga.Children.Add(grdfamigliare);
                    grdfamigliare.Children.Add(lblfamiliare);

                    Controlli.TextBox txtcarico = new Controlli.TextBox() { Tipo = TipoTexbox.NumDecimale, CifreIntere = 3, CifreDecimali = 2 };
                    // Each field is bound straight to the family member's row in
                    // ListaAnagraficaCarichi, so edits land on the objects that
                    // AggiornaCarichiAnnuali saves.
                    Binding bindingcarico = new Binding() { Source = carichiFamilia, Path = new PropertyPath("CaricoFiscale"), UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged };
                    txtcarico.SetBinding(Controlli.TextBox.TextProperty, bindingcarico);
                    txtcarico.Width = 45.0;
                    txtcarico.HorizontalAlignment = HorizontalAlignment.Center;
                    Controlli.Grid grdcarico = new Controlli.Grid() { Width = 120 };
                    grdcarico.Children.Add(txtcarico);
                    stkriga.Children.Add(grdcarico);

                    if (anfVisible == Visibility.Visible)
                    {
                        Controlli.CheckBox chkescluso = new Controlli.CheckBox() { HorizontalAlignment = HorizontalAlignment.Center};
                        Binding bindesclusione = new Binding() { Source = carichiFamilia, Path = new PropertyPath("swEsclusioneAnf"), UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged };
                        chkescluso.SetBinding(Controlli.CheckBox.IsCheckedProperty, bindesclusione);
                        Controlli.Grid grdchkesclusione = new Controlli.Grid() { Width = 120 };
                        grdchkesclusione.Children.Add(chkescluso);
                        stkriga.Children.Add(grdchkesclusione);
                    }

                    Controlli.TextBox txtdatainizio = new Controlli.TextBox() { Tipo = TipoTexbox.Data ,HorizontalAlignment=HorizontalAlignment.Center};
                    Binding datainizio = new Binding() { Source = carichiFamilia, Path = new PropertyPath("DataInizioCaricoFiscale"), UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged };
                    txtdatainizio.SetBinding(Controlli.TextBox.TextProperty, datainizio);
                    Controlli.Grid grddatainiziocaricofiscale = new Controlli.Grid() { Width = 120 };
                    grddatainiziocaricofiscale.Children.Add(txtdatainizio);
                    stkriga.Children.Add(grddatainiziocaricofiscale);

                    Controlli.TextBox txtdatafine = new Controlli.TextBox() { Tipo = TipoTexbox.Data, HorizontalAlignment = HorizontalAlignment.Center };
                    Binding datafine = new Binding() { Source = carichiFamilia, Path = new PropertyPath("DataFineCaricoFiscale") };
                    Controlli.Grid grddatafinecaricofiscale = new Controlli.Grid() { Width = 120 };
                    grddatafinecaricofiscale.Children.Add(txtdatafine);
                    stkriga.Children.Add(grddatafinecaricofiscale);

                    // The trigger is set before SetBinding. A WPF Binding cannot be changed once
                    // it is in use, so setting it afterwards would throw.
                    datafine.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                    txtdatafine.SetBinding(Controlli.TextBox.TextProperty, datafine);

                    stkrighe.Children.Add(stkriga);
                }
                // Rows sit in a fixed 110-high scroll area under the header, so a large family
                // scrolls instead of growing the panel.
                ScrollViewer scroll = new ScrollViewer() { Height = 110 };
                scroll.Content = stkrighe;
                ucrapportilavoroFamiliari.stkdatiannualinucleo.Children.Add(scroll);
            }
        }

        /// <summary>
        /// Saves every tax-load row one by one through provider, including rows created earlier by
        /// CostruisciCarichiAnnuali.
        /// </summary>
        private void AggiornaCarichiAnnuali()
        {
            foreach (Anagraficacarichi carico in ListaAnagraficaCarichi)
                provider.AggiornaAnagraficaCarichi(carico);
        }
        #endregion

        #region Regole

        /// <summary>
        /// A new employment record (Id 0) is saved first, then the variants data is loaded. With no
        /// company activities it shows a message and returns to the "Principale" panel. If the
        /// variants control is already current it stops early, so the handlers, tables and defaults
        /// below are not set up twice.
        /// </summary>
        private void GestioneAttivita()
        {

            AziendaAttivita attivitaaziendale;

            if (RapportoCorrente.Id == 0)
                AggiornaRapportoLavoro();

            GetDatiRapportiVarianti();

            if (AttivitaAziendali.Count == 0)
            {
                System.Windows.MessageBox.Show("Nessuna attività presente per l'azienda corrente o nessun contratto collegato alle attività", Libreria.InfoGlobali.TitoloMessaggio);
                Pannello.BottoneAttivo = "Principale";
                return;
            }
            if (UCCorrente.GetType() == typeof(UCRapportiLavoroVarianti)) return;
            UCRapportiLavoroVarianti rapportoLavoro = new UCRapportiLavoroVarianti();
            rapportoLavoro.cmbattivitaaziendali.SelectedItemChanged += new EventHandler<Controlli.ElementoEventArgs>(cmbattivitaaziendali_SelectionChanged);
            rapportoLavoro.cmbContratti.SelectedItemChanged += new EventHandler<Controlli.ElementoEventArgs>(cmbContratti_SelectionChanged);
            rapportoLavoro.cmblivelli.SelectedItemChanged += cmblivelli_SelectedItemChanged;
            rapportoLavoro.decorscatti.TextChanged += decorscatti_TextChanged;

            CreaPannelloRapportiLavoroVarianti(rapportoLavoro.PannelloVarianti);
            UCCorrente = rapportoLavoro;


            // Lookup tables are fetched by numeric id. For a maritime activity, TabellaCPUnimare
            // is loaded and TipologieContrattuali is replaced by another table.
            TabellaCP2011 = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(100);
            TabellaCP2021 = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(168);
            TipologieContrattuali = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(50);
            if (provider.IsAttivitaMarittima(AttivitaCorrente.AziendeAttivita.Id))
            {
                TabellaCPUnimare = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(64);
                TipologieContrattuali = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(65);
            }
            // FiltroAttivita is preferred; otherwise the activity is fetched by id. Its defaults
            // are copied only into a new activity (Id 0), and each one only when it has a value.
            attivitaaziendale = FiltroAttivita;
            if (attivitaaziendale == null) attivitaaziendale = provider.GetAttivitaAziendale(AttivitaCorrente.AziendeAttivita.Id);
            if (attivitaaziendale != null && (AttivitaCorrente == null || AttivitaCorrente.Id == 0))
            {
                if (attivitaaziendale.defIdStrutturaVoci.HasValue) AttivitaCorrente.IdStrutturaVoci = attivitaaziendale.defIdStrutturaVoci;
                if (attivitaaziendale.defTipologiaUnilav != null) AttivitaCorrente.TipologiaUnilav = attivitaaziendale.defTipologiaUnilav;
                if (attivitaaziendale.defTipoOrarioSettimanale != null) AttivitaCorrente.TipoOrarioSettimanale = attivitaaziendale.defTipoOrarioSettimanale;
                // Pay type and cost centre are looked up in their lists, so a default with no
                // matching entry sets null.
                if (attivitaaziendale.defTipoRetribuzione != null) AttivitaCorrente.TipoRetribuzione = TipiRetribuzione.FirstOrDefault(x => x.Codice == attivitaaziendale.defTipoRetribuzione);
                if (attivitaaziendale.defIdIntegrazione.HasValue) AttivitaCorrente.IdIntegrazione = attivitaaziendale.defIdIntegrazione;
                if (attivitaaziendale.IdCentroCosto.HasValue) AttivitaCorrente.CentroCosto = CentriDiCosto.FirstOrDefault(x => x.Id == attivitaaziendale.IdCentroCosto);
            }
            // Runs after the defaults above, so it works on the activity as already filled in.
            GestioneElementiRetributivi();
        }

        /// <summary>
        /// Editing the scatti field reruns ControlloScatti.
        /// </summary>
        private void decorscatti_TextChanged(object sender, TextChangedEventArgs e)
        {
            ControlloScatti();
        }

        /// <summary>
        /// Picking a different level also reruns ControlloScatti.
        /// </summary>
        private void cmblivelli_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            ComboRicerca combo = (ComboRicerca)sender;
            ControlloScatti();
        }
        #endregion
    }
}
