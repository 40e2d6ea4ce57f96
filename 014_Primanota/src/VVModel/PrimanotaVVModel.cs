/*
 * Validates the rateo start and end dates, lets the user pick from the sub-accounts already used,
 * and manages the VAT lines (Primanotaiva) of the current journal entry PNCorrente. The VAT
 * methods share state: IvaCorrente is the line being edited, CodiceIvaCorrente is its resolved VAT
 * code, ImponibilePrecedente holds the taxable amount seen on entry, and the UCPNG controls are
 * enabled, selected or focused from here. A line is created by NuovoIva, checked by ctrIva, and
 * has its amounts filled by ImpostaImponibile and CtrImponibile and its non-deductible shares by
 * ImpostaIndetraibilitaCosto and ctrIntebtraibilitaIva. SalvaIva then stores the line and reloads
 * the list, and either generates the account lines or prepares the next VAT line. Every edit path
 * is refused when the entry is stamped, in the final VAT registers or in a VAT settlement, or when
 * the causale forbids changes.
 */
using Primanota.Interface;
using Primanota.Model;
using System.Data;
using System.Windows;
using Primanota.DataAccess;
using Libreria;
using Controlli;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : Libreria.ZENRELORModel
    {
        #region Operazioni sui ratei e risconti

        /// <summary>
        /// Accepts a start date with no end date, or no dates at all, but fails when only the end
        /// date is set or the end is earlier than the start (for example a start of 10 March and an
        /// end of 1 March).
        /// </summary>
        internal bool CtrRateiIniziale()
        {
            bool Ritorno = true;

            // The "C" message area is cleared first, so a warning from an earlier check disappears
            // once the dates become valid.
            VisualizzaMessaggio(string.Empty, "C");
            if (ContoCorrente.DataInizioRateo == null && ContoCorrente.DataFineRateo != null)
                Ritorno = false;
            else if (ContoCorrente.DataInizioRateo != null && ContoCorrente.DataFineRateo != null)
                if (ContoCorrente.DataFineRateo < ContoCorrente.DataInizioRateo) Ritorno = false;

            if (!Ritorno) VisualizzaMessaggio("Data iniziale ratei/risconti errata", "C", "W");
            return Ritorno;
        }

        /// <summary>
        /// Stricter than CtrRateiIniziale: the two dates must be both set or both empty, and the
        /// end may not precede the start.
        /// </summary>
        internal bool CtrRateiFinale()
        {
            bool Ritorno = true;

            VisualizzaMessaggio(string.Empty, "C");

            if ((ContoCorrente.DataInizioRateo == null && ContoCorrente.DataFineRateo != null) ||
                (ContoCorrente.DataInizioRateo != null && ContoCorrente.DataFineRateo == null))
                Ritorno = false;
            else if (ContoCorrente.DataInizioRateo != null && ContoCorrente.DataFineRateo != null)
                if (ContoCorrente.DataFineRateo < ContoCorrente.DataInizioRateo) Ritorno = false;

            if (!Ritorno) VisualizzaMessaggio("Data finale ratei/risconti errata", "C", "W");
            return Ritorno;
        }

        #endregion

        internal void RicercaSottocontiUsati()
        {
            // The used sub-accounts are looked up within ListaSottoconti for the company of the
            // current entry and kept in ListaSottocontiUsati before the dialog shows them.
            ListaSottocontiUsati = provider.RicercaSottocontiUsati(ListaSottoconti, PNCorrente.IdAzienda);
            var Finestra = new WPFRicercaSottoconti
            {
                ListaSottoconti = ListaSottocontiUsati
            };
            // The dialog returns the chosen account, or null when the user closes it without a
            // choice, in which case ItemSottoconto and the focus stay as they were.
            LibreriaContabilita.Model.Pianoconti item = Finestra.ShowDialog();
            if (item != null)
            {
                ItemSottoconto = item;
                UCPNG.cmbContoSottoconto.Focus();
            }
        }

        #region Operazioni sull'IVA

        /// <summary>
        /// Returns true and changes nothing when there is no entry or causale. Otherwise the
        /// modifiable flag is first reset to true, so a lock from a previously shown entry does not
        /// carry over. Controls disabled here are not re-enabled by this method.
        /// </summary>
        internal bool ctrBollatoIva()
        {
            bool Ritorno = true;
            if (PNCorrente != null && CausaleCorrente != null)
            {
                PNCorrente.swRegistrazioneModificabile = true;
                if (
                    PNCorrente.swGiornaleBollato || PNCorrente.swRegistriIVA ||
                    (CausaleCorrente.swRegistrazioneNonModificabile == true ||
                     PNCorrente.swLiquidazioneIva == true))
                {
                    UCPNG.cboCodiceiva.IsEnabled = false;
                    UCPNG.txtImponibile.IsEnabled = false;
                    UCPNG.txtImposta.IsEnabled = false;
                    UCPNG.txtIndIva.IsEnabled = false;
                    UCPNG.txtIndCos.IsEnabled = false;
                    UCPNG.lstIva.IsEnabled = false;
                    Ritorno = false;
                    PNCorrente.swRegistrazioneModificabile = false;


                    // Only the register and settlement states produce a message, joined on two
                    // lines when both apply; a stamped journal or a non-modifiable causale locks
                    // the controls silently.
                    string Stringa = string.Empty;
                    if (PNCorrente.swRegistriIVA) Stringa = "Registro IVA in definitivo";
                    if (PNCorrente.swLiquidazioneIva)
                    {
                        if (!String.IsNullOrEmpty(Stringa)) Stringa += Environment.NewLine;
                        Stringa += "Invio Comunicazione liquidazione IVA";
                    }

                    if (!String.IsNullOrEmpty(Stringa)) VisualizzaMessaggio(Stringa, "I", "E");
                }
            }
            return Ritorno;
        }

        /// <summary>
        /// A new line is allowed only for a saved entry (Id not 0) that already has a current VAT
        /// line and a causale, and under the same lock flags that ctrBollatoIva checks.
        /// </summary>
        internal void NuovoIva()
        {
            bool AbilitaNuovo = true;
            if (PNCorrente != null && PNCorrente.Id != 0 && IvaCorrente != null && CausaleCorrente != null)
            {
                if (PNCorrente.swGiornaleBollato || CausaleCorrente.swRegistrazioneNonModificabile == true) AbilitaNuovo = false;
                if (PNCorrente.swRegistriIVA || PNCorrente.swLiquidazioneIva) AbilitaNuovo = false;
            }
            else
                AbilitaNuovo = false;
            if (AbilitaNuovo) PreparaNuovoIva(null);
        }

        /// <summary>
        /// A null line, or one not yet tied to an entry, triggers creation of a fresh IvaCorrente.
        /// Otherwise the existing IvaCorrente is shown, not the argument. First() needs the line's
        /// code to be present in ListaCodiciIva.
        /// </summary>
        private void PreparaNuovoIva(LibreriaContabilita.Model.Primanotaiva Iva)
        {
            if (Iva == null || Iva.IdPrimaNota == 0)
                ImpostaNuovoIva();
            // The code list is bound to the combo only once, the first time it is empty.
            if (UCPNG.cboCodiceiva.ItemsSource == null)
                UCPNG.cboCodiceiva.ItemsSource = ListaCodiciIva;
            if (!string.IsNullOrEmpty(IvaCorrente.CodiceIva))
                UCPNG.cboCodiceiva.SelectedItem =
                    (from dati in ListaCodiciIva
                     where dati.Codice == IvaCorrente.CodiceIva
                     select dati).First();
            UCPNG.cboCodiceiva.Focus();
        }

        /// <summary>
        /// The new line takes the entry's Id and goes into ListaIva at once, so it shows in the
        /// list before it is stored.
        /// </summary>
        private void ImpostaNuovoIva()
        {
            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
            IvaCorrente.IdPrimaNota = PNCorrente.Id;
            PNCorrente.ListaIva.Add(IvaCorrente);
        }

        /// <summary>
        /// The selected item must be a Primanotaiva. The matching instance is taken from
        /// PNCorrente.ListaIva by Id, so edits act on the object the list holds.
        /// </summary>
        internal void ModificaIva(object documentoselezionato)
        {
            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
            IvaCorrente = (from dati in PNCorrente.ListaIva
                           where dati.Id == ((LibreriaContabilita.Model.Primanotaiva)documentoselezionato).Id
                           select dati).First();
            // Setting CodiceIvaCorrente to the line's own code makes ctrIva see the code as
            // unchanged and keep the existing amounts.
            if (IvaCorrente != null && !string.IsNullOrEmpty(IvaCorrente.CodiceIva))
                CodiceIvaCorrente =
                    (from dati in ListaCodiciIva
                     where dati.Codice == IvaCorrente.CodiceIva
                     select dati).First();
            ModificaIva();
        }

        /// <summary>
        /// Highlights the line in lstIva and passes its amounts to CalcoloTotaliIvaPN. A gift line
        /// (swOmaggio true) passes zeros: for example, a taxable 100 with tax 22 passes (100, 22),
        /// or (0, 0) when it is a gift.
        /// </summary>
        private void ModificaIva()
        {
            if (IvaCorrente != null)
            {
                LibreriaContabilita.Model.Primanotaiva Iva = (from dati in PNCorrente.ListaIva
                                                              where dati.Id == IvaCorrente.Id
                                                              select dati).First();
                UCPNG.lstIva.SelectItem(PNCorrente.ListaIva.IndexOf(Iva));
                decimal Imponibile = 0;
                decimal Imposta = 0;

                if (!IvaCorrente.Imponibile.IsNullOrZero() && (IvaCorrente.swOmaggio ?? false) == false)
                    Imponibile = IvaCorrente.Imponibile.Value;
                if (!IvaCorrente.Imposta.IsNullOrZero() && (IvaCorrente.swOmaggio ?? false) == false)
                    Imposta = IvaCorrente.Imposta.Value;
                CalcoloTotaliIvaPN(Imponibile, Imposta);
                UCPNG.cboCodiceiva.Focus();
            }
        }

        /// <summary>
        /// Deletion requires a saved entry, a saved current line (Id not 0) and none of the lock
        /// flags. The confirmation defaults to No.
        /// </summary>
        internal void CancellaIva()
        {
            bool AbilitaCanc = true;
            if (PNCorrente != null && PNCorrente.Id != 0 && CausaleCorrente != null)
            {
                if (IvaCorrente == null || IvaCorrente.Id == 0)
                    AbilitaCanc = false;
                else if (PNCorrente.swGiornaleBollato || CausaleCorrente.swRegistrazioneNonModificabile == true)
                    AbilitaCanc = false;
                else if (PNCorrente.swRegistriIVA || PNCorrente.swLiquidazioneIva)
                    AbilitaCanc = false;
            }
            else
                AbilitaCanc = false;
            if (AbilitaCanc)
            {
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo, MessageBoxImage.Warning,
                        MessageBoxResult.No) == MessageBoxResult.No) return;

                // When the library reports the deletion as failed, the list and the current line
                // are left as they were.
                if (!LibreriaContabilita.MovimentiContabili.CancellaIva(IvaCorrente)) return;

                // The list is reloaded from storage instead of being edited in memory, and then an
                // empty line is prepared.
                PNCorrente.ListaIva = LibreriaContabilita.MovimentiContabili.GetPNIva(PNCorrente.Id);
                PreparaNuovoIva(null);
            }

        }

        /// <summary>
        /// Runs only when CertificazioneCorrente is saved (Id not 0) and no lock applies. Each
        /// stored line is deleted without checking the result, the list is emptied, and CreaIva
        /// rebuilds the lines.
        /// </summary>
        internal void RicalcoloIva()
        {
            bool Abilita = true;
            if (CertificazioneCorrente == null || CertificazioneCorrente.Id == 0)
                Abilita = false;
            else if (PNCorrente == null || CausaleCorrente == null)
                Abilita = false;
            else if (PNCorrente.swGiornaleBollato || CausaleCorrente.swRegistrazioneNonModificabile == true)
                Abilita = false;
            else if (PNCorrente.swRegistriIVA || PNCorrente.swLiquidazioneIva)
                Abilita = false;
            if (Abilita)
            {
                if (MessageBox.Show("Confermi il ricalcolo IVA?", InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo, MessageBoxImage.Warning,
                        MessageBoxResult.No) == MessageBoxResult.No) return;

                foreach (var Record in PNCorrente.ListaIva)
                {
                    LibreriaContabilita.MovimentiContabili.CancellaIva(Record);
                }

                PNCorrente.ListaIva = new ObservableCollection<LibreriaContabilita.Model.Primanotaiva>();

                CreaIva();
                CalcoloTotaliIvaPN(0, 0);
                IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
            }
        }

        /// <summary>
        /// After a valid code it always returns true; the only failure is an empty code.
        /// </summary>
        internal bool ctrIva()
        {
            int PercIndIva = 100;

            VisualizzaMessaggio(string.Empty, "I");

            if (string.IsNullOrEmpty(IvaCorrente.CodiceIva))
            {
                VisualizzaMessaggio("Codice IVA obbligatorio", "I", "E");
                return false;
            }

            // If the code differs from the last resolved one, for example a line moved from one
            // code to another, both amounts are cleared so ImpostaImponibile recalculates them
            // from the imbalance.
            if (CodiceIvaCorrente == null || CodiceIvaCorrente.Codice != IvaCorrente.CodiceIva)
            {
                IvaCorrente.Imponibile = null;
                IvaCorrente.Imposta = null;
                CalcoloTotaliIvaPN(0, 0);
            }


            // First() requires the typed code to exist in ListaCodiciIva.
            CodiceIvaCorrente = (from dati in ListaCodiciIva
                                 where dati.Codice == IvaCorrente.CodiceIva
                                 select dati).First();
            // The code's default IndetraibilitaIva is copied only when the line has none, so a
            // value the user entered is kept.
            if (IvaCorrente.IndetraibilitaIva.IsNullOrZero())
                IvaCorrente.IndetraibilitaIva = CodiceIvaCorrente.IvaIndetraibile;
            //Controllo anno precedente
            if (PNCorrente.DataDocumento != null && ModelloCorrente.RegistroIVA == "A" &&
                ModelloCorrente.TipoModello != "ISC" && ModelloCorrente.TipoModello != "PSF" &&
                (PNCorrente.DataDocumento.Value.Year != PNCorrente.DataRegistrazione.Year))
                if (SezionaleCorrente.swIvaPerCassa != true &&
                    (PNCorrente.DataRegistrazione.Year > 2017 &&
                     PNCorrente.DataDocumento.Value.Year == PNCorrente.DataRegistrazione.Year - 1))
                {
                    // Example: a document dated 20 Dec 2023 and registered 10 May 2024 in register
                    // "A", model neither ISC nor PSF, sezionale not cash-VAT. DataLimite becomes
                    // 30 Apr 2024, and since the registration is later, IndetraibilitaIva is
                    // forced to 100 when a receipt date is set. A registration on 30 Apr itself is
                    // not later and keeps the value.
                    DateTime DataLimite = new DateTime(PNCorrente.DataRegistrazione.Year, 4, 30);
                    if (PNCorrente.DataRegistrazione > DataLimite)
                    {
                        if (!PNCorrente.DataRicezioneDocumento.IsNullOrZero())
                            IvaCorrente.IndetraibilitaIva = PercIndIva;
                    }
                }

            return true;
        }

        /// <summary>
        /// Fills the amounts only when both are empty. With AgenziaViaggi set, the whole
        /// SbilancioIva becomes the taxable amount with zero tax. Otherwise the tax comes from
        /// CalcoloImposta with flag true, and the taxable amount is the remainder, so the two
        /// always add up to SbilancioIva.
        /// </summary>
        internal void ImpostaImponibile()
        {
            if (IvaCorrente.Imponibile.IsNullOrZero() && IvaCorrente.Imposta.IsNullOrZero())
            {
                if (CodiceIvaCorrente.AgenziaViaggi != null)
                {
                    IvaCorrente.Imponibile = PNCorrente.SbilancioIva;
                    IvaCorrente.Imposta = 0;
                }
                else
                {
                    IvaCorrente.Imposta = PNCorrente.SbilancioIva.CalcoloImposta(IvaCorrente.CodiceIva, true);
                    IvaCorrente.Imponibile = PNCorrente.SbilancioIva - IvaCorrente.Imposta;
                }
            }
            // ImponibilePrecedente records the taxable amount as the field gets focus;
            // CtrImponibile compares against it to tell whether the user changed it.
            ImponibilePrecedente = 0;
            if (IvaCorrente.Imponibile != null)
                ImponibilePrecedente = IvaCorrente.Imponibile.Value;
            UCPNG.txtImponibile.Focus();
        }

        internal void CtrImponibile()
        {
            if (IvaCorrente != null && CodiceIvaCorrente != null)
            {
                if (string.IsNullOrEmpty(IvaCorrente.CodiceIva)) return;
                //questo controllo serve per capire se è stato modificato l'imponibile precedente: se non è stato modificato
                //non riscrive il campo imposta, altrimenti si troverebbe con un ricalcolo quasi sempre difforme di un centesimo.
                if (ImponibilePrecedente != IvaCorrente.Imponibile)
                    IvaCorrente.Imposta = 0;

                // Tax is recalculated only when it is empty or zero, either because it was cleared
                // above or because it was never set.
                if (IvaCorrente.Imposta.IsNullOrZero())
                {
                    // For register "C" without swNoScorporoCorrispettivi, the typed amount is
                    // treated as gross: the tax from CalcoloImposta with flag true is subtracted
                    // from it before the tax is computed again on the net amount.
                    if (ModelloCorrente.RegistroIVA == "C" && (CausaleCorrente.swNoScorporoCorrispettivi ?? false) == false)
                        IvaCorrente.Imponibile = FunzioniNumeriche.SottraiValore(IvaCorrente.Imponibile,
                            FunzioniNumeriche.ToDecimal(IvaCorrente.Imponibile).CalcoloImposta(IvaCorrente.CodiceIva, true));
                    // AgenziaViaggi codes keep zero tax; other codes get the tax on the net amount
                    // with flag false.
                    if (CodiceIvaCorrente.AgenziaViaggi == null && !IvaCorrente.Imponibile.IsNullOrZero())
                        IvaCorrente.Imposta = IvaCorrente.Imponibile.Value.CalcoloImposta(IvaCorrente.CodiceIva, false);
                }
            }
        }

        /// <summary>
        /// Acts only on a line not yet saved (Id 0) that has no cost non-deductible share. It takes
        /// the code's CostoIndetraibile, or 100 when the code has none.
        /// </summary>
        internal void ImpostaIndetraibilitaCosto()
        {
            int PercIndIva = 100;
            if (IvaCorrente.IndetraibilitaCosti.IsNullOrZero() &&
                IvaCorrente.Id == 0 && CodiceIvaCorrente != null)
            {
                if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                    IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                else
                    IvaCorrente.IndetraibilitaCosti = PercIndIva;
            }
        }

        /// <summary>
        /// For registers other than "A", the cost share is fixed at 100, swIndCos is turned off and
        /// the line is saved straight away. For "A", the focus moves to txtIndCos so the user can
        /// enter it.
        /// </summary>
        internal void ctrIntebtraibilitaIva()
        {
            int PercIndIva = 100;
            if (ModelloCorrente.RegistroIVA != "A")
            {
                swIndCos = false;
                IvaCorrente.IndetraibilitaCosti = PercIndIva;
                SalvaIva();
            }
            else
                UCPNG.txtIndCos.Focus();
        }

        /// <summary>
        /// Stores the line, reloads ListaIva and recalculates the totals. Account lines are
        /// generated only when the VAT imbalance is zero, the entry has no account lines and
        /// ProtocolloCEEIva is unset. Asset panels open for causale cespiti mode "A" or "V" when
        /// the activity has a group and a species. Otherwise a cash-VAT or suspended-tax sezionale
        /// with GestionePartite "D" gets collection accounts, and any other case gets the standard
        /// VAT accounts.
        /// </summary>
        public void SalvaIva()
        {
            LibreriaContabilita.MovimentiContabili.AggiornoIva(IvaCorrente);
            PNCorrente.ListaIva = LibreriaContabilita.MovimentiContabili.GetPNIva(PNCorrente.Id);
            CalcoloTotaliIvaPN(0, 0);
            if (PNCorrente.SbilancioIva == 0 && PNCorrente.ListaConti.Count() == 0 && PNCorrente.ProtocolloCEEIva == null)
            {
                if (CausaleCorrente.GestioneCespiti == "A" && !AttivitaCorrente.CespitiGruppo.IsNullOrZero() && !AttivitaCorrente.CespitiSpecie.IsNullOrZero())
                    PannelloCespitiAC();
                else if (CausaleCorrente.GestioneCespiti == "V" && !AttivitaCorrente.CespitiGruppo.IsNullOrZero() && !AttivitaCorrente.CespitiSpecie.IsNullOrZero())
                    PannelloCespitiVE();
                else
                {
                    if ((SezionaleCorrente.swIvaPerCassa == true || SezionaleCorrente.swSospensioneImposta == true) &&
                        CausaleCorrente.GestionePartite == "D")
                        CreaContiIncassoIvaPerCassa();
                    else
                        CreaContiIva();
                }
            }
            else
            {
                // When the saved line is found in the reloaded list, IvaCorrente is cleared so
                // that PreparaNuovoIva creates a fresh line linked to the entry. Otherwise a blank
                // line is passed in its place.
                LibreriaContabilita.Model.Primanotaiva appoggio = PNCorrente.ListaIva
                    .Where(dati => dati.Id == IvaCorrente.Id).FirstOrDefault();
                if (appoggio != null)
                    IvaCorrente = null;
                else IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                PreparaNuovoIva(IvaCorrente);
            }
        }
        #endregion
    }
}
