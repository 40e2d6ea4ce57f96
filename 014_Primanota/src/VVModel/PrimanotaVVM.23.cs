/*
 * Computes fixed-asset totals and manages asset movements for the journal-entry view model, and
 * also handles account-row navigation and the choice of the entry panel. CalcoloTotali turns an
 * asset's movement list into a TotaliCespite summary. ctrMovimento, DescrizioneMovimento and
 * ctrImportoCespiteMV check and complete the movement in CespiteMovimento. The VE methods create,
 * edit, delete and save sale movements held in CespiteMovimentoVendite and ListaMovimentiCespiti,
 * taking their header data from PNCorrente. The popup and function-key methods move between the
 * rows of PNCorrente.ListaConti through RichiamoConto, and DisegnaPannello picks the first panel
 * of an entry from the current model, causal and withholding data.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore;
using Primanota.DataAccess;
using Primanota.Model;
using LibreriaContabilita.Model;
using Libreria;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.ViewModel;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM :ZENRELORModel
    {
        /// <summary>
        /// Walks every movement once and adds its ValoreMovimento to the matching named total.
        /// Cost-side types change ValoreLordo. Fund, sale, loss and gain types change ValoreNetto,
        /// which is combined with the gross value after the loop. Types not in the switch are
        /// ignored. Example: AC 1000 with ValoreTerreno 200 not included gives Acquisto 800 and
        /// ValoreLordo 800. FO 100 then gives ValoreNetto -100, and the final ValoreNetto is 800 +
        /// (-100) = 700.
        /// </summary>
        internal TotaliCespite CalcoloTotali(Cespitianagrafica cespite)
        {
            // Fixed cutoff date used below for DataAcquistoAlienazione and PercentualeAliquota.
            System.DateTime dataDecreto = new System.DateTime(1987,12,31);

            TotaliCespite datiCespite = new TotaliCespite();

            foreach (Cespitimovimenti cm in cespite.ListaMovimenti)
            {
                switch (cm.TipoMovimento)
                {
                    case "AC":
                        decimal val = cm.ValoreMovimento;
                        // swValoreTerrenoIncluso is compared with true, so both false and null
                        // subtract the land value from the purchase amount.
                        if (cm.swValoreTerrenoIncluso != true) val = val - Libreria.FunzioniNumeriche.ToDecimal(cm.ValoreTerreno);
                        datiCespite.Acquisto += val;
                        // With several AC movements the amounts are summed, but the dates come
                        // from the last AC in list order.
                        datiCespite.DataAcquisto = cm.DataMovimento;
                        datiCespite.DataInizioUtilizzo = cm.DataMovimento;
                        // The start-of-use date replaces the purchase date only when the movement
                        // carries a non-null, non-zero value.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(cm.DataInizioUtilizzo)) datiCespite.DataInizioUtilizzo = cm.DataInizioUtilizzo.Value;
                        datiCespite.ValoreLordo += val;
                        break;
                    case "RI":
                        datiCespite.Rivalutazioni += cm.ValoreMovimento;
                        datiCespite.ValoreLordo += cm.ValoreMovimento;
                        break;
                    case "SV":
                        datiCespite.Svalutazioni += cm.ValoreMovimento;
                        datiCespite.ValoreLordo -= cm.ValoreMovimento;
                        break;
                    case "PR":
                        datiCespite.PlusvalenzeReinvestite += cm.ValoreMovimento;
                        datiCespite.ValoreLordo -= cm.ValoreMovimento;
                        break;
                    case "SI":
                        datiCespite.SpeseIncrementative += cm.ValoreMovimento;
                        datiCespite.ValoreLordo += cm.ValoreMovimento;
                        break;
                    case "NC":
                        datiCespite.NoteCredito += cm.ValoreMovimento;
                        datiCespite.ValoreLordo -= cm.ValoreMovimento;
                        break;
                    case "FO":
                        datiCespite.FondoOrdinario += cm.ValoreMovimento;
                        // Inside the loop ValoreNetto collects only these adjustments, negative
                        // for deductions, and the gross value is added to it after the loop.
                        datiCespite.ValoreNetto -= cm.ValoreMovimento;
                        // AnnoUltimoAmmortamento keeps the highest year among movements flagged
                        // swRegistro, and stays 0 if none are.
                        if (cm.swRegistro == true && cm.DataMovimento.Year > datiCespite.AnnoUltimoAmmortamento) datiCespite.AnnoUltimoAmmortamento = cm.DataMovimento.Year;
                        break;
                    case "FA":
                        datiCespite.FondoAnticipato += cm.ValoreMovimento;
                        datiCespite.ValoreNetto -= cm.ValoreMovimento;
                        if (cm.swRegistro == true && cm.DataMovimento.Year > datiCespite.AnnoUltimoAmmortamento) datiCespite.AnnoUltimoAmmortamento = cm.DataMovimento.Year;
                        break;
                    case "ND":
                        datiCespite.NonDeducibile += cm.ValoreMovimento;
                        datiCespite.ValoreNetto -= cm.ValoreMovimento;
                        break;
                    case "VE":
                        datiCespite.Vendite += cm.ValoreMovimento;
                        datiCespite.ValoreNetto -= cm.ValoreMovimento;
                        // A partial sale still reduces ValoreNetto but does not move
                        // AnnoUltimoAmmortamento forward. PE below follows the same rule.
                        if (cm.swRegistro == true && cm.swVenditaParziale != true && cm.DataMovimento.Year > datiCespite.AnnoUltimoAmmortamento) datiCespite.AnnoUltimoAmmortamento = cm.DataMovimento.Year;
                        break;
                    case "PE":
                        datiCespite.Perdite += cm.ValoreMovimento;
                        datiCespite.ValoreNetto -= cm.ValoreMovimento;
                        if (cm.swRegistro == true && cm.swVenditaParziale != true && cm.DataMovimento.Year > datiCespite.AnnoUltimoAmmortamento) datiCespite.AnnoUltimoAmmortamento = cm.DataMovimento.Year;
                        break;
                    case "MV":
                        datiCespite.Minusvalenze += cm.ValoreMovimento;
                        datiCespite.ValoreNetto -= cm.ValoreMovimento;
                        if (cm.swRegistro == true && cm.DataMovimento.Year > datiCespite.AnnoUltimoAmmortamento) datiCespite.AnnoUltimoAmmortamento = cm.DataMovimento.Year;
                        break;
                    case "PV":
                        datiCespite.Plusvalenze += cm.ValoreMovimento;
                        // PV is the only type in this group that raises ValoreNetto.
                        datiCespite.ValoreNetto += cm.ValoreMovimento;
                        if (cm.swRegistro == true && cm.DataMovimento.Year > datiCespite.AnnoUltimoAmmortamento) datiCespite.AnnoUltimoAmmortamento = cm.DataMovimento.Year;
                        break;
                }
            }

            // Turns the accumulated adjustments into a net value. Example: ValoreLordo 1000, FO
            // 300 and ND 50 give 1000 + (-350) = 650.
            datiCespite.ValoreNetto = datiCespite.ValoreLordo + datiCespite.ValoreNetto;
            datiCespite.TipoBene = "I";
            // Four asset types are classed "M", and every other type, including null, is classed
            // "I".
            if (cespite.TipoCespite == "RI" || cespite.TipoCespite == "MB" || cespite.TipoCespite == "MA" || cespite.TipoCespite == "BU") datiCespite.TipoBene = "M";

            // The start-of-use date replaces the purchase date for type "MA", and for any type
            // except "RI" when the purchase falls after the cutoff. An "RI" asset bought after the
            // cutoff keeps DataAcquisto.
            datiCespite.DataAcquistoAlienazione = datiCespite.DataAcquisto;
            if (cespite.TipoCespite == "MA") datiCespite.DataAcquistoAlienazione = datiCespite.DataInizioUtilizzo;
            if (datiCespite.DataAcquistoAlienazione > dataDecreto && cespite.TipoCespite != "RI") 
                datiCespite.DataAcquistoAlienazione = datiCespite.DataInizioUtilizzo;

            datiCespite.PercentualeAliquota = 1;
            // The rate becomes 2 only when all three hold: no registered movement set a year, the
            // purchase is after the cutoff, and the asset is of class "M".
            if (datiCespite.AnnoUltimoAmmortamento == 0 && datiCespite.DataAcquisto > dataDecreto && datiCespite.TipoBene == "M") datiCespite.PercentualeAliquota = 2;

            return datiCespite;
        }

        /// <summary>
        /// Returns false when the selected asset already has another movement of the same type on
        /// the same date. The movement's own Id is excluded, so re-saving an existing movement
        /// passes. Only RI, SV and PR are checked, and any other type returns true.
        /// </summary>
        internal bool ctrMovimento()
        {
            bool rCodice = true;

            if (CespiteMovimento != null)
            {
                // A new empty asset stands in when IdCespite is 0. Otherwise IdCespite must match
                // an entry of ElencoCespiti, because First throws when nothing matches.
                CespiteCorrente = new Cespitianagrafica();
                if(CespiteMovimento.IdCespite != 0)
                 CespiteCorrente = ElencoCespiti.Where(dati => dati.Id == CespiteMovimento.IdCespite).First();

                switch (CespiteMovimento.TipoMovimento)
                {
                    case "RI":
                        if(CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "RI" && x.DataMovimento == CespiteMovimento.DataMovimento && x.Id != CespiteMovimento.Id).Count() != 0)
                        {
                            MessageBox.Show("Rivalutazione già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            // Clearing the type and focusing the type combo makes the user choose
                            // again before the movement can be used.
                            CespiteMovimento.TipoMovimento = "";
                            UCPNG.cboTipoMovimento.Focus();
                            rCodice = false;
                        }
                        break;
                    case "SV":
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "SV" && x.DataMovimento == CespiteMovimento.DataMovimento && x.Id != CespiteMovimento.Id).Count() != 0)
                        {
                            MessageBox.Show("Svalutazione già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            CespiteMovimento.TipoMovimento = "";
                            UCPNG.cboTipoMovimento.Focus();
                            rCodice = false;
                        }
                        break;
                    case "PR":
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "PR" && x.DataMovimento == CespiteMovimento.DataMovimento && x.Id != CespiteMovimento.Id).Count() != 0)
                        {
                            MessageBox.Show("Plusvalenza reinvestita già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            CespiteMovimento.TipoMovimento = "";
                            UCPNG.cboTipoMovimento.Focus();
                            rCodice = false;
                        }
                        break;
                    case "SI":
                        break;
                }
            }

            return rCodice;
        }

        /// <summary>
        /// Fills a default description only when the field is empty, so text the user typed is
        /// kept. The alienation checkbox is hidden for every type, including types with no case.
        /// </summary>
        internal void DescrizioneMovimento()
        {
            if (CespiteMovimento == null) return;
            UCPNG.cbxAlienazione.Visibility = Visibility.Hidden;
            switch (CespiteMovimento.TipoMovimento)
            {
                case "RI":
                    if (string.IsNullOrEmpty(CespiteMovimento.Descrizione)) CespiteMovimento.Descrizione = "Rivalutazione Bene";
                    break;
                case "SV":
                    if (string.IsNullOrEmpty(CespiteMovimento.Descrizione)) CespiteMovimento.Descrizione = "Svalutazione Bene";
                    break;
                case "PR":
                    if (string.IsNullOrEmpty(CespiteMovimento.Descrizione)) CespiteMovimento.Descrizione = "Plusvalenza reinvestita";
                    break;
                case "SI":
                    if (string.IsNullOrEmpty(CespiteMovimento.Descrizione)) CespiteMovimento.Descrizione = "Spesa incrementativa";
                    break;
            }
        }

        /// <summary>
        /// Only an exact zero is rejected. Negative values pass this check.
        /// </summary>
        internal bool ctrImportoCespiteMV()
        {
            bool resImporto = true;
            if (CespiteMovimento.ValoreMovimento == 0)
            {
                MessageBox.Show("Valore del movimento obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                resImporto = false;
            }

            return resImporto;
        }

    /// <summary>
    /// Builds a sale movement from the current entry's header: date, document number, counterparty,
    /// both VAT protocols and the entry Id. DataDocumento must be set, because .Value is read. The
    /// movement is added to ListaMovimentiCespiti before any value is entered, so the total checked
    /// in ctrImportoCespiteVE includes it.
    /// </summary>
    internal void NuovoCespiteVE()
        {
            CespiteMovimentoVendite = new Cespitimovimenti();
            CespiteMovimentoVendite.TipoMovimento = "VE";
            CespiteMovimentoVendite.Descrizione = "Vendita Bene";
            CespiteMovimentoVendite.DataMovimento = PNCorrente.DataDocumento.Value;
            CespiteMovimentoVendite.NumeroDocumento = PNCorrente.NumeroDocumento;
            CespiteMovimentoVendite.IdClifor = PNCorrente.Contropartita;
            CespiteMovimentoVendite.ProtocolloIva = PNCorrente.ProtocolloCEEIva;
            CespiteMovimentoVendite.ProtocolloIvaBis = PNCorrente.ProtocolloCEEIvaBis;
            CespiteMovimentoVendite.IdPrimaNota = PNCorrente.Id;

            ListaMovimentiCespiti.Add(CespiteMovimentoVendite);
            swCespite = true;
            UCPNG.cmbCespite.Focus();
        }

        /// <summary>
        /// A movement already flagged swRegistro is selected with swCespite false, while an
        /// unflagged one gets true.
        /// </summary>
        internal void ModificaCespiteMovimentiVE(object cespiteselezionato)
        {
            CespiteMovimentoVendite = cespiteselezionato as Cespitimovimenti;
            swCespite = true;
            if (CespiteMovimentoVendite.swRegistro == true) swCespite = false;
            UCPNG.cmbCespite.Focus();
        }

        /// <summary>
        /// Deletes only a saved movement (non-zero Id) that is not flagged swRegistro, and only
        /// after a Yes answer. No is the default button. The movement leaves the local list before
        /// the provider call, and the selection is cleared afterwards.
        /// </summary>
        public void CancellaCespitiVE()
        {
            bool cvalidi = true;
            if (CespiteMovimentoVendite == null || CespiteMovimentoVendite.Id == 0) cvalidi = false;
            else
            {
                if (CespiteMovimentoVendite.swRegistro == true) cvalidi = false;
            }

            if (cvalidi)
            {
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    ListaMovimentiCespiti.Remove(CespiteMovimentoVendite);
                    provider.CancellaCespiteMovimento(CespiteMovimentoVendite);
                    swCespite = false;
                    CespiteMovimentoVendite = null;
                }
            }
        }

        public void FineCespitiVE()
        {
            // VAT account rows are generated only when the entry has none yet, so rows that
            // already exist are not rebuilt.
            if (PNCorrente.ListaConti.Count() == 0) CreaContiIva();
        }

        /// <summary>
        /// Both checks run, so the user can see two messages and the method returns false if either
        /// check fails.
        /// </summary>
        internal bool ctrImportoCespiteVE()
        {
            bool resImporto = true;
            if (CespiteMovimentoVendite.ValoreMovimento == 0)
            {
                MessageBox.Show("Valore della vendita obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                resImporto = false;
            }

            // Compares the invoice's total taxable amount with the sum of all listed sale
            // movements, including the one being edited. Example: taxable 1000 and sales of 600
            // and 500 leave -100, which is rejected.
            decimal importofattura = PNCorrente.ListaIva.Sum(x => x.Imponibile).Value;
            importofattura = importofattura - ListaMovimentiCespiti.Sum(x => x.ValoreMovimento);

            if (importofattura < 0)
            {
                MessageBox.Show("Valore delle vendite maggiore dell'imponibile della fattura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                resImporto = false;
            }

            return resImporto;
        }

        internal void AggiornaCespitiVE()
        {
            // Saves only a non-null movement whose IsValid is true.
            bool cvalidi = true;
            if (CespiteMovimentoVendite == null) cvalidi = false;
            else cvalidi = CespiteMovimentoVendite.IsValid;

            if (cvalidi)
            {
                // CodiceCespite is copied from the matching entry of ElencoCespitiMovimenti before
                // saving. IdCespite must match one, because First throws otherwise.
                CespiteMovimentoVendite.CodiceCespite = ElencoCespitiMovimenti.Where(dati => dati.Id == CespiteMovimentoVendite.IdCespite).First().CodiceCespite;
                provider.AggiornaCespiteMovimento(CespiteMovimentoVendite);
                swCespite = false;
                CespiteMovimentoVendite = null;
            }
        }

        private void GestioneBeniUsati()
        {
        }

        /// <summary>
        /// Sets swEsci, leaves the page and drops the current entry together with its account and
        /// VAT lists. After that it either closes the whole page, when opened from outside, or
        /// reloads the entry list.
        /// </summary>
        private void ChiudiPageGestione()
        {
            swEsci = true;
            Libreria.InfoPage.EsciPage(ListaUC);
            PNCorrente.ListaConti = null;
            PNCorrente.ListaIva = null;
            PNCorrente= null;
            if (swRichiamoEsterno) InfoGlobali.ChiudiPagina("Primanota");
            else LeggiListaPN();
        }

        public void VediPageGestione()
        {
            // The management page is shown only when ListaUC holds exactly one element. The
            // remaining setup runs in every case.
            if (ListaUC.Count() == 1) Libreria.InfoPage.VediPage<UCPrimanotaGestione>(ListaUC, this);
            ImpostaRicercaClifor();
            LoadUCPNG();
            // tipoconti is true for the accounts panel and null for every other panel.
            bool? tipoconti = null;
            if (NumeroTabControl == TipoPannello.Conti) tipoconti = true;
            AttivaBottoni(tipoconti);
        }

        /// <summary>
        /// Sets the search field of the counterparty combo from the global search type. Only "P"
        /// and "F" also change SearchValuePath.
        /// </summary>
        private void ImpostaRicercaClifor()
        {
            switch (InfoGlobali.TipoRicercaAnagrafica)
            {
                case "C":
                    UCPNG.cmbContropartitaClifor.SearchMemberPath = "Codice";
                    break;
                case "R":
                    UCPNG.cmbContropartitaClifor.SearchMemberPath = "RagionprineVane";
                    break;
                case "P":
                    UCPNG.cmbContropartitaClifor.SearchMemberPath = "PartitaIva";
                    UCPNG.cmbContropartitaClifor.SearchValuePath = "PartitaIva";
                    break;
                case "F":
                    UCPNG.cmbContropartitaClifor.SearchMemberPath = "CodiceFiscale";
                    UCPNG.cmbContropartitaClifor.SearchValuePath = "CodiceFiscale";
                    break;
                case "I":
                    UCPNG.cmbContropartitaClifor.SearchMemberPath = "RagionprineVane";
                    break;
            }

            // When the current counterparty has no tax code or VAT number for the chosen search
            // type, search falls back to the code so the combo can still match it.
            if(ItemCliforPN != null && ((InfoGlobali.TipoRicercaAnagrafica == "F" && string.IsNullOrEmpty(ItemCliforPN.CodiceFiscale)) || (InfoGlobali.TipoRicercaAnagrafica == "P" && string.IsNullOrEmpty(ItemCliforPN.PartitaIva))))
            {
                UCPNG.cmbContropartitaClifor.SearchMemberPath = "Codice";
                UCPNG.cmbContropartitaClifor.SearchValuePath = "Codice";
            }
        }

        /// <summary>
        /// Rebuilds the shared popup on every call: a header item with the account description, a
        /// separator, then the entries allowed for the current row. It returns null when the popup
        /// is turned off.
        /// </summary>
        public ContextMenu CreaPopupConto(bool chiudipage)
        {
            if (MostraPopupContoCodice == false) return null;

            PopupContoCodice.Items.Clear();

            MenuItem RigoCorrente = new MenuItem();
            RigoCorrente.Header = ContoCorrente.DescrizioneScheda;
            PopupContoCodice.Items.Add(RigoCorrente);
            PopupContoCodice.Items.Add(new Separator());
            PopupContoCodice.Items.Add(CreaRigoPopupConto("F2 - Sottoconti usati",chiudipage));
            if (ContoCorrente.Rigo != 1) PopupContoCodice.Items.Add(CreaRigoPopupConto("F4 - Rigo precedente",chiudipage));
            PopupContoCodice.Items.Add(CreaRigoPopupConto("F5 - Rigo successivo",chiudipage));
            if (PNCorrente.ListaConti != null) PopupContoCodice.Items.Add(CreaRigoPopupConto("F12 - Ultimo rigo",chiudipage));
            PopupContoCodice.Items.Add(CreaRigoPopupConto("F11 - Primo rigo",chiudipage));
            // Insertion is offered only when rows exist after the current one.
            if (PNCorrente.ListaConti.Where(x => x.Rigo > ContoCorrente.Rigo).Count() != 0) PopupContoCodice.Items.Add(CreaRigoPopupConto("F6 - Inserimento rigo",chiudipage));

            // Delete is offered only when the current row is not row 1 and the previous row is
            // absent or not yet saved (Id 0). This matches the checks in CancellaRigoConto.
            bool rvalido = true;
            if (PNCorrente.ListaConti.Where(x => x.Rigo == ContoCorrente.Rigo - 1).Count() != 0)
            {
                LibreriaContabilita.Model.Primanotaconti rigopn = PNCorrente.ListaConti.Where(dati => dati.Rigo == (ContoCorrente.Rigo - 1)).First();
                if (rigopn.Id != 0) rvalido = false;
            }
            if (ContoCorrente.Rigo == 1) rvalido = false;
            if (rvalido) PopupContoCodice.Items.Add(CreaRigoPopupConto("F7 - Cancella rigo",chiudipage));

            return PopupContoCodice;
        }

        /// <summary>
        /// Creates a menu entry wired to EseguiComandoPopupConto and carries the chiudipage flag in
        /// Tag.
        /// </summary>
        private MenuItem CreaRigoPopupConto(string Content,bool chiudipage)
        {
            MenuItem rRiga = new MenuItem();
            rRiga.Header = Content;
            rRiga.Click += EseguiComandoPopupConto;
            rRiga.Tag = chiudipage;
            return rRiga;
        }

        /// <summary>
        /// Dispatches on the header text, so these strings must match the ones passed in
        /// CreaPopupConto exactly. An unmatched header does nothing but still closes the popup.
        /// </summary>
        public void EseguiComandoPopupConto(object sender, RoutedEventArgs e)
        {
            MenuItem mitemp = (MenuItem)sender;

            switch (mitemp.Header.ToString())
            {
                case "F2 - Sottoconti usati":
                    RicercaSottocontiUsati();
                    break;
                case "F4 - Rigo precedente":
                    RichiamoConto(ContoCorrente.Rigo - 1);
                    break;
                case "F5 - Rigo successivo":
                    RichiamoConto(ContoCorrente.Rigo + 1);
                    break;
                case "F6 - Inserimento rigo":
                    NuovoConto();
                    break;
                case "F7 - Cancella rigo":
                    CancellaRigoConto();
                    break;
                case "F11 - Primo rigo":
                    RichiamoConto(1);
                    break;
                case "F12 - Ultimo rigo":
                    // The last row is the one with the highest Rigo, not the last one in list
                    // order.
                    LibreriaContabilita.Model.Primanotaconti ultimoconto = PNCorrente.ListaConti.OrderByDescending(dati => dati.Rigo).FirstOrDefault();
                    RichiamoConto(ultimoconto.Rigo);
                    break;
            }

            PopupContoCodice.IsOpen = false;
        }

        /// <summary>
        /// Each key is tested separately. Unlike the popup, F5, F6 and F7 are not gated here, and
        /// F7 relies on the checks inside CancellaRigoConto.
        /// </summary>
        internal void KeyDownConto(System.Windows.Input.Key key)
        {
            if (key == System.Windows.Input.Key.F2)
                RicercaSottocontiUsati();

            if (key == System.Windows.Input.Key.F4 && ContoCorrente.Rigo != 1)
                RichiamoConto(ContoCorrente.Rigo - 1);

            if (key == System.Windows.Input.Key.F5)
                RichiamoConto(ContoCorrente.Rigo + 1);

            if (key == System.Windows.Input.Key.F6)
                NuovoConto();

            if (key == System.Windows.Input.Key.F7)
                CancellaRigoConto();

            if (key == System.Windows.Input.Key.F12 && PNCorrente.ListaConti != null)
            {
                LibreriaContabilita.Model.Primanotaconti ultimoconto = PNCorrente.ListaConti.OrderByDescending(dati => dati.Rigo).FirstOrDefault();
                RichiamoConto(ultimoconto.Rigo);
            }

            if (key == System.Windows.Input.Key.F11)
                RichiamoConto(1);
        }

        /// <summary>
        /// Removes the row just before the current one and moves every later row up by one.
        /// Example: current row 5 with an unsaved row 4. Row 4 is removed, the provider and the
        /// local list renumber rows from 5 down by one, and the view moves to the new row 4. A
        /// saved row 4 stops the deletion with a warning.
        /// </summary>
        public void CancellaRigoConto()
        {
            // The current row number is captured first, because ContoCorrente changes when
            // RichiamoConto runs.
            int primorigocomp = ContoCorrente.Rigo;
            // Clears any earlier message before the checks can show a new one.
            VisualizzaMessaggio(string.Empty, "C", "");

            if (ContoCorrente.Rigo == 1) { VisualizzaMessaggio("Posizionato su primo rigo", "C", "W"); return; }

            bool rvalido = true;
            if (PNCorrente.ListaConti.Where(x => x.Rigo == primorigocomp - 1).Count() != 0)
            {
                LibreriaContabilita.Model.Primanotaconti rigopn = PNCorrente.ListaConti.Where(dati => dati.Rigo == (primorigocomp - 1)).FirstOrDefault();
                if (rigopn.Id == 0)
                {
                    // Only an unsaved row leaves the local list, with no call to the provider.
                    PNCorrente.ListaConti.Remove(rigopn);
                }
                else
                {
                    VisualizzaMessaggio("Rigo precedente già impegnato", "C", "W");
                    return;
                }
            }

            // The stored rows are renumbered through the provider as well as in memory, so both
            // keep the same numbering.
            provider.AggiornaRigoConto(PNCorrente.Id, primorigocomp, -1);
            foreach (LibreriaContabilita.Model.Primanotaconti m in PNCorrente.ListaConti.Where(x => x.Rigo >= primorigocomp))
            {
                m.Rigo = m.Rigo - 1;
            }

            RichiamoConto(primorigocomp-1);

        }

        /// <summary>
        /// Chooses the first panel by precedence: accounts by default, then VAT when the model has
        /// a VAT register, then certification when withholding amounts are present, and last
        /// fixed-asset movements, which overrides all earlier choices.
        /// </summary>
        private void DisegnaPannello()
        {
            CreaNumeroEstero();
            NumeroTabControl = TipoPannello.Vuoto;
            TipoPannello pannelloPN = TipoPannello.Conti;
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA)) pannelloPN = TipoPannello.Iva;
            // On a purchase register ("A"), any non-zero withholding or pension contribution
            // selects certification, unless the model type is "PSF".
            if (Dati770 != null && ModelloCorrente.RegistroIVA == "A" && (!Libreria.FunzioniNumeriche.IsNullOrZero(Dati770.RitenutaAcconto)
                || !Libreria.FunzioniNumeriche.IsNullOrZero(Dati770.ContributoCassaPrevidenza))
                && ModelloCorrente.TipoModello !="PSF") pannelloPN = TipoPannello.Certificazione;
            // On a sales register ("V"), company withholding data select certification, unless the
            // causal uses partite mode "D" or the model type is "ISC".
            if (Dati770Azienda != null && ModelloCorrente.RegistroIVA == "V" && (!Libreria.FunzioniNumeriche.IsNullOrZero(Dati770Azienda.RitenutaAcconto)
                || !Libreria.FunzioniNumeriche.IsNullOrZero(Dati770Azienda.ContributoCassaPrevidenza) || !Libreria.FunzioniNumeriche.IsNullOrZero(Dati770Azienda.Enasarco))
                && CausaleCorrente.GestionePartite != "D" && ModelloCorrente.TipoModello != "ISC") pannelloPN = TipoPannello.Certificazione;
            // Without company data, the counterparty's own withholding data count on sales only
            // when the counterparty is flagged swFattureVenditaRA.
            if (Dati770Azienda == null && Dati770 != null && CliforCorrente != null)
            {
                if (CliforCorrente.swFattureVenditaRA == true && ModelloCorrente.RegistroIVA == "V" && (!Libreria.FunzioniNumeriche.IsNullOrZero(Dati770.RitenutaAcconto)
                || !Libreria.FunzioniNumeriche.IsNullOrZero(Dati770.ContributoCassaPrevidenza) || !Libreria.FunzioniNumeriche.IsNullOrZero(Dati770.Enasarco))) pannelloPN = TipoPannello.Certificazione;
            }
            // The fixed-asset panel requires causal mode "M" and a non-zero group and species on
            // the current activity.
            if (CausaleCorrente.GestioneCespiti == "M" && !Libreria.FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.CespitiGruppo) && !Libreria.FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.CespitiSpecie))
                pannelloPN = TipoPannello.CespitiMV;

            CreaPannello();
            // swPannello is false while the panel is being built and is set back to true only
            // after the switch.
            swPannello = false;
            switch (pannelloPN)
            {
                case TipoPannello.Certificazione:
                    PannelloCertificazione();
                    break;
                case TipoPannello.Iva:
                    PannelloIva();
                    break;
                case TipoPannello.CespitiAC:
                    PannelloCespitiAC();
                    break;
                case TipoPannello.CespitiMV:
                    PannelloCespitiMV();
                    break;
                case TipoPannello.Conti:
                    // Account rows are generated only if the entry has none, and focus moves to
                    // them only when ctrBollato passes and swCausale is set.
                    if (PNCorrente.ListaConti.Count() == 0) CreaConti();
                    PannelloConti();
                    if (ctrBollato() && swCausale) FocusConti();
                    break;
                default:
                    MessageBox.Show("Tipo pannello non gestito");
                    break;
            }

            swPannello = true;
        }
    }
}
