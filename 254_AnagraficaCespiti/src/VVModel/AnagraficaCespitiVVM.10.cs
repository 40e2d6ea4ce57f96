/*
 * Builds accounting entries (prima nota) for fixed-asset depreciation, undoes that accounting for
 * the current fiscal year, and drives navigation between the asset pages. ctrTipoMovimentoCespite
 * creates the registration header through ImpostaTestataPN the first time an account is available,
 * then writes debit and credit rows through ScriviPNC. The same Primanota is passed by ref, so
 * successive calls add to one registration. Missing accounts are reported by appending text to
 * ContabilizzazioneNote rather than by stopping the run. Page commands are created when a page is
 * entered and disposed in the matching exit method.
 */
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using AnagraficaCespiti.DataAccess;
using System.Windows.Controls;
using System.Data;
using System.Dynamic;
using AnagraficaCespiti.Model;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Posts one amount as a debit on the expense account and a credit on the fund account,
        /// both tagged with the asset's cost centre, job and site. When idcausale is null or zero
        /// nothing is written and no note is added.
        /// </summary>
        private void ctrTipoMovimentoCespite(string tipomovimento, Cespitianagrafica cespite, Cespitivoci voce, decimal valore, int? idcausale, int? iddgconto, int? idcontovoce, int? iddgfondovoce, int? idfondovoce, ref Primanota PN, DateTime dataregistrazionequota)
        {
            // The suffix only names the depreciation kind in messages; any other code leaves it
            // empty.
            string descrtextermine = string.Empty;
            switch (tipomovimento)
            {
                case "FO":
                    descrtextermine = "ordinario";
                    break;
                case "FA":
                    descrtextermine = "anticipato";
                    break;
                case "ND":
                    descrtextermine = "non deducibile";
                    break;
            }

            if (!idcausale.IsNullOrZero())
            {
                // First throws when no causale in ListaCausali has this id.
                Causalicontabili CausaleContabile = ListaCausali.First(x => x.Id == idcausale);
                int idconto = 0;
                // The voce account takes precedence over the general-data account.
                if (!idcontovoce.IsNullOrZero()) idconto = idcontovoce.Value;
                else idconto = iddgconto.Value;

                if (idconto != 0)
                {
                    // The header is created lazily, only once a debit account exists, so a call
                    // with no accounts never leaves an empty registration behind.
                    if (PN == null) ImpostaTestataPN(ref PN, idcausale, dataregistrazionequota);
                    ScriviPNC(ref PN, idconto, CausaleContabile, valore, 0, "D", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);
                    // Reset so the credit side is taken only from idfondovoce.
                    idconto = 0;
                    if (!idfondovoce.IsNullOrZero()) idconto = idfondovoce.Value;
                    if (idconto != 0)
                        ScriviPNC(ref PN, idconto, CausaleContabile, 0, valore, "A", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);
                    else
                        ContabilizzazioneNote += "Conto fondo ammortamento" + descrtextermine + " inesistente : voce " + voce.Codice + " " + voce.Descrizione + Environment.NewLine;
                }
                else
                {
                    // Picks which form of the message is appended.
                    if (tipomovimento != "N")
                        ContabilizzazioneNote += "Conto ammortamento" + descrtextermine + " inesistente : voce " + voce.Codice + " " + voce.Descrizione + Environment.NewLine;
                    else
                        ContabilizzazioneNote += "Conto ammortamento" + descrtextermine + " inesistente nei dati generali cespiti";

                }
            }

        }
        /// <summary>
        /// Assigns a new Primanota to the caller's reference, filled with company, activity, fiscal
        /// year, date, and the next number of the "PN" series from Varie.GetNumerazione. The
        /// description is built from the causale's templates. ListaConti starts empty, so the first
        /// row written by ScriviPNC gets number 1.
        /// </summary>
        private void ImpostaTestataPN(ref Primanota PN, int? idcausale, DateTime dataregistrazionequota)
        {
            Causalicontabili CausaleContabile = ListaCausali.First(x => x.Id == idcausale);
            PN = new Primanota();
            PN.IdAzienda = (short)AziendaCorrente.Id;
            PN.IdAttivita = AttivitaCorrente.Id;
            PN.Esercizio = EsercizioContab;
            PN.DataRegistrazione = dataregistrazionequota;
            PN.NumeroRegistrazione = Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice,
               EsercizioContab, 0);
            PN.IdCausaleContabile = idcausale.Value;
            // PN.DescrizioneRegistrazione is still unset on the new object when it is passed here.
            PN.DescrizioneRegistrazione = LibreriaContabilita.MovimentiContabili.CalcoloDescrizione(PN, string.Empty, PN.DescrizioneRegistrazione,
            CausaleContabile.DescrizioneAggiuntivaTipo, CausaleContabile.DescrizioneAggiuntivaDescrizione,
            CausaleContabile.DescrizioneAggiuntivaDescr1, CausaleContabile.DescrizioneAggiuntivaTipo1,
            CausaleContabile.DescrizioneAggiuntivaDescr2, CausaleContabile.DescrizioneAggiuntivaTipo2);

            PN.ListaConti = new ObservableCollection<Primanotaconti>();

        }

        /// <summary>
        /// Rows are keyed by account id and sign. A repeat call for the same pair adds to the
        /// existing row instead of creating a new one. For example, calls for account 10 with "D"
        /// and amounts 100 and then 50 give one row with ImportoDare 150. A new row takes the
        /// highest existing Rigo plus one, so with rows 1 and 2 present it gets 3.
        /// </summary>
        private void ScriviPNC(ref Primanota PNCorrente, int idscheda, Causalicontabili causale,
      decimal? dare, decimal? avere, string segno, int? idcentrocosto, int? idappaltocommessa, int? idcantiere)
        {
            // An id of 0 means no account, so nothing is written.
            if (idscheda == 0) return;

            // Numbering uses the highest Rigo rather than the row count, so it keeps increasing
            // even if row numbers have gaps.
            int row = 0;
            if (PNCorrente.ListaConti.Count() != 0)
                row = PNCorrente.ListaConti.OrderByDescending(x => x.Rigo).First().Rigo;

            Primanotaconti PNCListaRigoContabile = PNCorrente.ListaConti.FirstOrDefault(x => x.IdScheda == idscheda && x.SegnoCausale == segno);
            if (PNCListaRigoContabile == null)
            {
                row++;
                Primanotaconti pnc = new Primanotaconti();
                pnc.Rigo = row;
                pnc.TipoConto = "G";
                pnc.IdScheda = idscheda;
                pnc.DescrizioneRigo = LibreriaContabilita.MovimentiContabili.CalcoloDescrizione(PNCorrente, string.Empty, pnc.DescrizioneRigo,
                  causale.DescrizioneAggiuntivaRigoTipo, causale.DescrizioneAggiuntivaRigoDescrizione,
                  causale.DescrizioneAggiuntivaRigoDescr1, causale.DescrizioneAggiuntivaRigoTipo1,
                  causale.DescrizioneAggiuntivaRigoDescr2, causale.DescrizioneAggiuntivaRigoTipo2);
                pnc.ImportoDare = dare;
                pnc.ImportoAvere = avere;
                pnc.SegnoCausale = segno;
                pnc.IdCentrocosto = idcentrocosto;
                pnc.IdAppaltoCommessa = idappaltocommessa;
                pnc.IdCantiere = idcantiere;
                PNCorrente.ListaConti.Add(pnc);

            }
            else
            {
                // Callers here pass 0, not null, for the unused side, which keeps both sums as
                // numbers.
                PNCListaRigoContabile.ImportoDare = PNCListaRigoContabile.ImportoDare + dare;
                PNCListaRigoContabile.ImportoAvere = PNCListaRigoContabile.ImportoAvere + avere;
            }
        }

        /// <summary>
        /// Collects the distinct IdPrimaNota values of FO, FA, ND, PE, PV and MV movements dated in
        /// EsercizioContab. For each such movement it clears the link and saves it, and it deletes
        /// the first PV or MV movement in the asset's list, with no year filter. Only after that
        /// are the collected registrations deleted. When swsblocco is true the user confirms first,
        /// and at the end a message is shown and the print page is closed; when false it runs
        /// without dialogs.
        /// </summary>
        internal void SbloccoContabilizzazione(bool swsblocco)
        {
            //elimini tutti le primenote e i movimenti cespiti legati al cespite e all'anno di esercizio dove c'è la PN
            List<int> listaidpn = new List<int>();
            foreach (Cespitianagrafica cespac in ListaCespiti.Where(x => x.ListaMovimenti.Where(y => (y.TipoMovimento == "FO"
                 || y.TipoMovimento == "FA" || y.TipoMovimento == "ND" || y.TipoMovimento == "PE" || y.TipoMovimento == "PV" || y.TipoMovimento == "MV") && y.DataMovimento.Year == EsercizioContab && y.IdPrimaNota != null).Count() != 0))
            {
                foreach (Cespitimovimenti cespmov in cespac.ListaMovimenti.Where(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "ND" || x.TipoMovimento == "PE" || x.TipoMovimento == "PV" || x.TipoMovimento == "MV") && x.DataMovimento.Year == EsercizioContab && x.IdPrimaNota != null))
                {
                    // Several movements can share one registration, so each id is kept only once
                    // to avoid deleting it twice.
                    if (listaidpn.IndexOf(cespmov.IdPrimaNota.Value) < 0) listaidpn.Add(cespmov.IdPrimaNota.Value);
                }
            }
            // With no linked registrations nothing is changed and no question is asked; the final
            // message still appears when swsblocco is true.
            if (listaidpn.Count() != 0)
            {
                // Answering No returns before any movement or registration is touched.
                if (swsblocco)
                    if (System.Windows.MessageBox.Show("Confermi la cancellazione della contabilizzazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                //annullo la contabilizzazione nei movimenti
                foreach (Cespitianagrafica cespac in ListaCespiti.Where(x => x.ListaMovimenti.Where(y => (y.TipoMovimento == "FO"
                 || y.TipoMovimento == "FA" || y.TipoMovimento == "ND" || y.TipoMovimento == "PE" || y.TipoMovimento == "PV" || y.TipoMovimento == "MV") && y.DataMovimento.Year == EsercizioContab && y.IdPrimaNota != null).Count() != 0))
                {
                    foreach (Cespitimovimenti cespmov in cespac.ListaMovimenti.Where(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "ND" || x.TipoMovimento == "PE" || x.TipoMovimento == "PV" || x.TipoMovimento == "MV") && x.DataMovimento.Year == EsercizioContab && x.IdPrimaNota != null))
                    {
                        // Each movement loses its link and is saved before the registrations it
                        // pointed to are deleted.
                        cespmov.IdPrimaNota = null;
                        provider.AggiornaCespiteMovimento(cespmov);
                    }
                    Cespitimovimenti cespmovvariazione = cespac.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "PV" || x.TipoMovimento == "MV");
                    if (cespmovvariazione != null)
                        provider.CancellaCespiteMovimento(cespmovvariazione);
                }

                //elimino le PN
                for (int i = 0; i < listaidpn.Count(); i++)
                {

                    LibreriaContabilita.MovimentiContabili.CancellaPN(listaidpn[i], false, 0, 0, null);
                }
            }

            if (swsblocco)
            {
                System.Windows.MessageBox.Show("Sblocco terminato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                this.EsciPageGestioneStampa();
            }
        }

        /// <summary>
        /// For an existing asset, totals and coefficient are recalculated before the page is shown.
        /// For a new asset (Id 0) the side panel is disabled, so the other sections stay
        /// unavailable until the asset is saved.
        /// </summary>
        public void VediPageGestione()
        {
            if (CespiteCorrente.Id != 0)
            {
                CalcoloTotali(null, null, CespiteCorrente);
                LeggiCoefficiente();
            }
            // Commands are created on entry and disposed in EsciPageGestione, so each entry needs
            // a matching exit; they exist before the page binds them.
            AggiornaCommand = new DelegateCommand(o => AggiornaCespite(), O => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => CancellaCespite(), O => AbilitaCancellaCommand());
            InfoPage.VediPage<UCAnagraficaCespitiGestione>(ListaUC, this);
            CreaPannello();
            Pannello.BottoneAttivo = "Anagrafica";
            if (CespiteCorrente.Id == 0)
                Pannello.IsEnabled = false;
            else
                Pannello.IsEnabled = true;
            // The totals control is replaced rather than added, so repeated entries do not stack
            // copies of it.
            UCACGE.grdTotali.Children.Clear();
            UCAnagraficaCespitiTotali uctot = new UCAnagraficaCespitiTotali(this);
            UCACGE.grdTotali.Children.Add(uctot);

        }

        /// <summary>
        /// Reloads the asset through LetturaCespite, then disposes the two commands created in
        /// VediPageGestione.
        /// </summary>
        public void EsciPageGestione()
        {
            LetturaCespite();
            InfoPage.EsciPage(ListaUC);
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
        }

        /// <summary>
        /// Pairs with RichiamoMovimenti, which creates the three movement commands disposed here.
        /// </summary>
        public void EsciPageMovimenti()
        {
            LetturaCespite();
            InfoPage.EsciPage(ListaUC);
            NuovoMovimentoCommand.Dispose();
            AggiornaMovimentoCommand.Dispose();
            CancellaMovimentoCommand.Dispose();
        }

        /// <summary>
        /// Same exit path as EsciPageGestione but disposes no commands; SbloccoContabilizzazione
        /// uses it.
        /// </summary>
        internal void EsciPageGestioneStampa()
        {
            LetturaCespite();
            InfoPage.EsciPage(ListaUC);

        }

        /// <summary>
        /// Leaves without reloading the asset and disables the panel.
        /// </summary>
        internal void EsciPageGestioneCalcoloModifica()
        {
            Pannello.IsEnabled = false;
            InfoPage.EsciPage(ListaUC);

        }

        /// <summary>
        /// Rebuilds the panel from empty with three buttons in a fixed order; no button is active
        /// until the caller sets BottoneAttivo.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Anagrafica", RichiamoAnagrafica);
            Pannello.AggiungiBottone("Note", RichiamoNote);
            Pannello.AggiungiBottone("Movimenti", RichiamoMovimenti);
        }

        private void RichiamoAnagrafica()
        {
            InfoPage.CambiaPage<UCAnagraficaCespitiGestione>(ListaUC, this);
        }

        private void RichiamoNote()
        {
            InfoPage.CambiaPage<UCAnagraficaCespitiNote>(ListaUC, this);
        }

        /// <summary>
        /// New commands are created on every call; EsciPageMovimenti is the matching exit that
        /// disposes them.
        /// </summary>
        private void RichiamoMovimenti()
        {
            NuovoMovimentoCommand = new DelegateCommand(o => AggiungiMovimento(), O => AbilitaNuovoMovimentiCommand());
            AggiornaMovimentoCommand = new DelegateCommand(o => AggiornaMovimento(), O => AbilitaAggiornaMovimentiCommand());
            CancellaMovimentoCommand = new DelegateCommand(o => CancellaMovimento(), O => AbilitaCancellaMovimentiCommand());
            InfoPage.CambiaPage<UCAnagraficaCespitiMovimenti>(ListaUC, this);
            // Same replacement of the totals control as on the management page, here inside UCAC.
            UCAC.grdTotali.Children.Clear();
            UCAnagraficaCespitiTotali uctot = new UCAnagraficaCespitiTotali(this);
            UCAC.grdTotali.Children.Add(uctot);

        }


        /// <summary>
        /// The null check covers the case where no handler is subscribed yet.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
