/*
 * Validates the header fields of the prima nota registration held in PNCorrente: document date,
 * document number, total, IVA protocol and competence date. It also checks a site against its
 * commessa and derives dependent dates such as DataCompetenza and DataRegistroIva. Each ctr method
 * reads the current model, causale, sezionale and attività objects, reports problems through
 * VisualizzaMessaggio or a message box, and returns false to reject the value. ctrDataDocumento
 * and ctrNumeroDocumento both call CtrDocumentiDescrizione, which keeps the registration
 * description in step with the document date and number using the last values it recorded. The
 * Focus methods choose the next control on UCPNG, and FocusDescrizione saves the registration and
 * redraws the panel.
 */
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Libreria;
using Primanota.Model;
using System;
using System.Linq;
using System.Linq.Expressions;
using Controlli;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        internal bool ctrDataDocumento()
        {
            // With no current registration there is nothing to check, so the field is accepted.
            if (PNCorrente == null)
                return true;

            // Registrations whose model has an IVA register must carry a document date; this check
            // uses the "W" code but still returns false.
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && PNCorrente.DataDocumento == null)
            {
                VisualizzaMessaggio("Data documento obbligatoria", "T", "W");
                return false;
            }


            // A document cannot postdate its registration; when DataDocumento is null the lifted
            // comparison is false and the check is skipped.
            if (PNCorrente.DataDocumento != null && PNCorrente.DataDocumento > PNCorrente.DataRegistrazione)
            {
                VisualizzaMessaggio("Data documento maggiore di" + Environment.NewLine + "quella di registrazione", "T", "E");
                return false;
            }

            // swRicalcolo is the method's result. It starts true and only becomes false on a
            // failed receipt-date check, on a competence year that needs a deferred-IVA causale,
            // or on a No answer to the confirmation.
            bool swRicalcolo = true;
            // Cross-year documents get extra handling, except for models of type "ISC" and "PSF".
            if (PNCorrente.DataDocumento != null && PNCorrente.DataDocumento.Value.Year != PNCorrente.DataRegistrazione.Year && ModelloCorrente.TipoModello != "ISC" && ModelloCorrente.TipoModello != "PSF")
            {
                // The receipt-date path needs all of these: register "A", a sezionale without
                // swIvaPerCassa, a registration year after 2017, and a document dated exactly one
                // year before the registration year.
                if (ModelloCorrente.RegistroIVA == "A" && (SezionaleCorrente.swIvaPerCassa == null || SezionaleCorrente.swIvaPerCassa == false) && PNCorrente.DataRegistrazione.Year > 2017 && PNCorrente.DataDocumento.Value.Year == PNCorrente.DataRegistrazione.Year - 1)
                {
                    // The window closes on 30 April of the registration year; a previous-year
                    // document registered on 2 May falls through to the plain confirmation below.
                    DateTime dtfine = new DateTime(PNCorrente.DataRegistrazione.Year, 4, 30);
                    if (PNCorrente.DataRegistrazione <= dtfine)
                    {
                        // The dialog is prefilled with the stored receipt date, or with the
                        // registration date when none is stored yet.
                        InputBox dataricezione = new InputBox("Data ricezione documento", TipoTexbox.Data);
                        if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.DataRicezioneDocumento))
                            dataricezione.Valore = PNCorrente.DataRicezioneDocumento;
                        else
                            dataricezione.Valore = PNCorrente.DataRegistrazione;

                        dataricezione.ShowDialog();

                        // An empty value from the dialog leaves DataRicezioneDocumento unchanged,
                        // and the validation below then runs on the stored value.
                        if (dataricezione != null && !string.IsNullOrEmpty(dataricezione.Valore.ToString()))
                        {
                            DateTime dtricenzione = dataricezione.ValoreData;
                            // Protocols are renumbered only when a receipt date is entered for the
                            // first time and falls outside the registration year.
                            if (FunzioniNumeriche.IsNullOrZero(PNCorrente.DataRicezioneDocumento) && (dtricenzione.Year != PNCorrente.DataRegistrazione.Year))
                            {
                                // The current protocol numbers go to ScalaNumerazione under
                                // "PROTA", and under "PROTV" when both a CEE protocol and a CEE
                                // sezionale exist. These calls read the fields, so they must run
                                // before the fields are cleared.
                                Libreria.Varie.ScalaNumerazione("PROTA", AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente.Esercizio, CausaleCorrente.SezionaleIVA!.Value, "", (int)PNCorrente.ProtocolloIva);
                                if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloCEEIva) && !FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE))
                                    Libreria.Varie.ScalaNumerazione("PROTV", AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente.Esercizio, CausaleCorrente.SezionaleIVACEE!.Value, "", (int)PNCorrente.ProtocolloCEEIva);

                                PNCorrente.ProtocolloIva = null;
                                PNCorrente.ProtocolloIvaBis = null;
                                PNCorrente.ProtocolloCEEIva = null;
                                PNCorrente.ProtocolloCEEIvaBis = null;
                                if (FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloIva) && SezionaleCorrente.swNumerazioneProtocollo != true)
                                {
                                    // New numbers are drawn for Esercizio - 1, the fiscal year
                                    // before the registration, unless the sezionale has
                                    // swNumerazioneProtocollo set; the Bis suffixes are reset with
                                    // them.
                                    PNCorrente.ProtocolloIva = Libreria.Varie.GetNumerazione("PROTA", AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente.Esercizio - 1, CausaleCorrente.SezionaleIVA!.Value, "", true);
                                    PNCorrente.ProtocolloIvaBis = null;
                                }
                                // The CEE protocol is drawn the same way, only when the causale
                                // has a CEE sezionale and that sezionale does not number protocols
                                // itself.
                                if (!FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE) && FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloCEEIva) && SezionaleCorrenteCEE.swNumerazioneProtocollo != true)
                                {
                                    PNCorrente.ProtocolloCEEIva = Libreria.Varie.GetNumerazione("PROTV", AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente.Esercizio - 1, CausaleCorrente.SezionaleIVACEE!.Value, "", true);
                                    PNCorrente.ProtocolloCEEIvaBis = null;
                                }
                            }
                            // The dialog value is stored even when no renumbering took place.
                            PNCorrente.DataRicezioneDocumento = dataricezione.ValoreData;
                        }

                        DateTime? dt;
                        // The receipt date must lie between the document date and the registration
                        // date inclusive; a missing date also fails.
                        if (PNCorrente.DataRicezioneDocumento == null || PNCorrente.DataRicezioneDocumento < PNCorrente.DataDocumento || PNCorrente.DataRicezioneDocumento > PNCorrente.DataRegistrazione)
                        {
                            System.Windows.MessageBox.Show("Data ricezione documento errata", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                            swRicalcolo = false;
                        }

                        if (swRicalcolo)
                        {
                            // Example: a December document registered on 10 February with a
                            // December receipt date gets DataCompetenza 31 December of the
                            // previous year; a February receipt date keeps the registration year.
                            if (PNCorrente.DataRicezioneDocumento!.Value.Year != PNCorrente.DataRegistrazione.Year)
                                PNCorrente.DataCompetenza = new DateTime(PNCorrente.DataRegistrazione.Year - 1, 12, 31);
                            else
                            {
                                // In the same-year case, DataCompetenza becomes the registration
                                // date only for IVA registers whose causale CompetenzaIVA is not
                                // "T", and then only before fiscal year 2019 or for causali not on
                                // register "A"; otherwise the existing value stays.
                                if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && CausaleCorrente.CompetenzaIVA != "T")
                                {
                                    if (PNCorrente.Esercizio < 2019 || CausaleCorrente.RegistroIVA != "A")
                                        PNCorrente.DataCompetenza = PNCorrente.DataRegistrazione;
                                }
                            }
                            dt = PNCorrente.DataCompetenza;
                            // A competence date in a different year from the registration is
                            // accepted only with a causale flagged swIvaDifferita.
                            if (dt!.Value.Year != PNCorrente.DataRegistrazione.Year && CausaleCorrente.swIvaDifferita != true)
                            {
                                System.Windows.MessageBox.Show("Utilizzare una causale con l'opzione IVA differita", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                                swRicalcolo = false;
                            }
                        }
                    }
                    else
                    {
                        // After 30 April the cross-year date needs an explicit Yes; the dialog
                        // defaults to No, which makes the method return false.
                        if (System.Windows.MessageBox.Show("Anno data documento diverso da anno data registrazione. Confermi?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.Yes)
                            swRicalcolo = true;
                        else
                            swRicalcolo = false;
                    }
                }
                else
                {
                    // Every other cross-year case outside the receipt-date path gets the same
                    // Yes/No confirmation.
                    if (System.Windows.MessageBox.Show("Anno data documento diverso da anno data registrazione. Confermi?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.Yes)
                        swRicalcolo = true;
                    else
                        swRicalcolo = false;
                }
            }
            // DataRegistroIva is set for IVA registers whatever swRicalcolo says. It follows
            // DataCompetenza when a receipt date exists, or from fiscal year 2019 on register "A";
            // otherwise it takes the registration date.
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                if (FunzioniNumeriche.IsNullOrZero(PNCorrente.DataRicezioneDocumento))
                {
                    if (PNCorrente.Esercizio >= 2019 && CausaleCorrente.RegistroIVA == "A")
                        PNCorrente.DataRegistroIva = PNCorrente.DataCompetenza;
                    else
                        PNCorrente.DataRegistroIva = PNCorrente.DataRegistrazione;
                }
                else
                    PNCorrente.DataRegistroIva = PNCorrente.DataCompetenza;
            }

            // Runs whatever the outcome above, so the description reflects the document date just
            // entered.
            CtrDocumentiDescrizione();

            return swRicalcolo;



        }

        /// <summary>
        /// Swaps the previously recorded document date or number inside the description for the
        /// current one when the causale uses "DD" (date) or "ND" (number) in additional-description
        /// slot 1 or 2. The recorded previous values are the search keys, so they are updated only
        /// at the end.
        /// </summary>
        private void CtrDocumentiDescrizione()
        {
            if (!string.IsNullOrEmpty(PNCorrente.DescrizioneRegistrazione) && DataDocumentoPrecedente != PNCorrente.DataDocumento && (CausaleCorrente.DescrizioneAggiuntivaTipo1 == "DD" || CausaleCorrente.DescrizioneAggiuntivaTipo2 == "DD"))
            {
                string? dtStringa = null;
                // Dates are matched as a leading space plus the short date text of the current
                // culture.
                if (!FunzioniNumeriche.IsNullOrZero(DataDocumentoPrecedente))
                    dtStringa = " " + DataDocumentoPrecedente!.Value.ToShortDateString();
                string dtStringa1 = null;
                if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.DataDocumento))
                    dtStringa1 = " " + PNCorrente.DataDocumento!.Value.ToShortDateString();
                // Nothing is replaced when no previous date was recorded; if the new date is
                // missing, string.Replace with a null replacement removes the old date text.
                if (!string.IsNullOrEmpty(dtStringa))
                    PNCorrente.DescrizioneRegistrazione = PNCorrente.DescrizioneRegistrazione.Replace(dtStringa, dtStringa1);
            }
            if (!string.IsNullOrEmpty(PNCorrente.DescrizioneRegistrazione) && NumeroDocumentoPrecedente != PNCorrente.NumeroDocumento && (CausaleCorrente.DescrizioneAggiuntivaTipo1 == "ND" || CausaleCorrente.DescrizioneAggiuntivaTipo2 == "ND"))
            {
                string nStringa = null;
                // Example: previous number "12" and new number "125" turn "Fattura 12 del" into
                // "Fattura 125 del" by replacing " 12" with " 125".
                if (!string.IsNullOrEmpty(NumeroDocumentoPrecedente))
                    nStringa = " " + NumeroDocumentoPrecedente.Trim();
                string nStringa1 = null;
                if (!string.IsNullOrEmpty(PNCorrente.NumeroDocumento))
                    nStringa1 = " " + PNCorrente.NumeroDocumento.Trim();
                // As for dates, an empty previous number skips the replacement, and an empty new
                // number removes the old text.
                if (!string.IsNullOrEmpty(nStringa))
                    PNCorrente.DescrizioneRegistrazione = PNCorrente.DescrizioneRegistrazione.Replace(nStringa, nStringa1);

            }

            // Recording the current values last makes the next call search for exactly the text
            // just written.
            DataDocumentoPrecedente = PNCorrente.DataDocumento;
            NumeroDocumentoPrecedente = PNCorrente.NumeroDocumento;
        }

        /// <summary>
        /// Validates the document number and moves focus onward. A missing number on an IVA
        /// register is only reported, and the method still returns true.
        /// </summary>
        internal bool ctrNumeroDocumento()
        {
            // Clears any message left by a previous field.
            VisualizzaMessaggio(string.Empty, "T", null);
            if (PNCorrente == null)
                return true;
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                if (string.IsNullOrEmpty(PNCorrente.NumeroDocumento))
                {
                    VisualizzaMessaggio("Numero documento obbligatorio", "T", "W");
                }
                else if ((ModelloCorrente.RegistroIVA == "A" || ModelloCorrente.RegistroIVA == "V") && PNCorrente.TipoContropartita != "G" && ModelloCorrente.TipoModello != "PSF" && ModelloCorrente.TipoModello != "ISC")
                {
                    // Applies to registers "A" and "V", contropartita types other than "G", and
                    // models other than "PSF" and "ISC". A non-empty message from CtrDocumento is
                    // shown with a Yes/No prompt defaulting to No, and No rejects the number.
                    string mess = MovimentiContabili.CtrDocumento(PNCorrente.Id, PNCorrente.Esercizio, PNCorrente.IdAttivita, PNCorrente.TipoContropartita, PNCorrente.Contropartita, CausaleCorrente.SezionaleIVA, PNCorrente.NumeroDocumento);
                    if (!string.IsNullOrEmpty(mess))
                    {
                        if (System.Windows.MessageBox.Show(mess + "Confermi?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                            return false;
                    }
                }
                // IVA registrations continue to the total field; others go to the commessa combo
                // when swCentroCosto is set, else to the additional description.
                CtrDocumentiDescrizione();
                UCPNG.txtTotaleRegistrazione.Focus();
            }
            else
            {
                CtrDocumentiDescrizione();
                if (swCentroCosto)
                    ((System.Windows.UIElement)UCPNG.cmbCommessa).Focus();
                else
                    UCPNG.txtDescrizioneAggiuntiva.Focus();
            }
            return true;
        }

        /// <summary>
        /// Rejects a zero or missing total on IVA registers, unless the causale has a CEE sezionale
        /// or has swFatturaZero set.
        /// </summary>
        internal bool ctrTotaleregistrazione()
        {
            VisualizzaMessaggio(string.Empty, "T", "");
            // Missing context objects make the check pass.
            if (PNCorrente == null || CausaleCorrente == null || ModelloCorrente == null)
                return true;
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && FunzioniNumeriche.IsNullOrZero(PNCorrente.TotaleRegistrazione) && FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE) && CausaleCorrente.swFatturaZero != true)
            {
                VisualizzaMessaggio("Importo documento obbligatorio", "T", "E");
                return false;
            }
            return true;
        }

        /// <summary>
        /// With DgContabilita.swSaltaCampiNonObbligatori true, focus skips optional fields. It
        /// stops at the protocol if ctrProtocollo fails, then at the first flagged field among
        /// competence date, payment type and commessa, and otherwise builds the description and
        /// saves. Without the setting, the protocol field comes next.
        /// </summary>
        internal void FocusTotaleRegistrazione()
        {
            if (DgContabilita.swSaltaCampiNonObbligatori == true)
            {
                // ctrProtocollo also shows its messages here, so the user sees why focus stayed on
                // the protocol.
                if (!ctrProtocollo())
                    UCPNG.txtProtocollo.Focus();
                else
                {
                    if (swCompetenza)
                        UCPNG.txtDataCompetenza.Focus();
                    else
                    {
                        if (swPartita)
                            UCPNG.cmbTippag.Focus();
                        else
                        {
                            if (swCentroCosto)
                                ((System.Windows.UIElement)UCPNG.cmbCommessa).Focus();
                            else
                            {
                                // With no further field to visit, the default description is built
                                // before the registration is saved.
                                DescrizioneAggiuntiva();
                                FocusDescrizione();
                            }
                        }
                    }
                }
            }
            else
                UCPNG.txtProtocollo.Focus();
        }

        /// <summary>
        /// A protocol number is required unless the sezionale numbers protocols itself
        /// (swNumerazioneProtocollo true).
        /// </summary>
        internal bool ctrProtocollo()
        {
            if (PNCorrente == null)
                return true;
            if (FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloIva) && SezionaleCorrente.swNumerazioneProtocollo != true)
            {
                VisualizzaMessaggio("Protocollo obbligatorio", "T", "E");
                return false;
            }

            if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloIva))
            {
                // A message from CtrProtocollo is only a warning and still returns true; the
                // date-order check below runs only when this first check returns nothing.
                string mess = MovimentiContabili.CtrProtocollo(AttivitaCorrente.Id, PNCorrente.Esercizio, ModelloCorrente.RegistroIVA, CausaleCorrente.SezionaleIVA, PNCorrente.ProtocolloIva, PNCorrente.ProtocolloIvaBis, PNCorrente.Id);
                if (!string.IsNullOrEmpty(mess))
                    VisualizzaMessaggio(mess, "T", "W");
                else
                {
                    // TipoBloccoProtocolliIVA sets how CtrProtocolloData results are treated: null
                    // skips the check, "A" only warns, and any other value rejects the protocol.
                    if (DgContabilita.TipoBloccoProtocolliIVA != null)
                    {
                        mess = MovimentiContabili.CtrProtocolloData(AttivitaCorrente.Id, PNCorrente.Esercizio, PNCorrente.DataRegistrazione, ModelloCorrente.RegistroIVA, CausaleCorrente.SezionaleIVA, PNCorrente.ProtocolloIva, PNCorrente.ProtocolloIvaBis);
                        if (!string.IsNullOrEmpty(mess))
                        {
                            if (DgContabilita.TipoBloccoProtocolliIVA == "A")
                                VisualizzaMessaggio(mess, "T", "W");
                            else
                            {
                                VisualizzaMessaggio(mess, "T", "E");
                                return false;
                            }
                        }
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// Fills DataCompetenza only when it is empty, so a typed date is kept; DataCompetenza()
        /// reads DataDocumento.Value, so a document date must be set first.
        /// </summary>
        internal void CreaDataCompetenza()
        {
            if (PNCorrente.DataCompetenza != null)
                return;
            PNCorrente.DataCompetenza = DataCompetenza();
        }

        /// <summary>
        /// Returns the end of the quarter after the document's quarter. A May document gives 30
        /// September of the same year, and a November document of year Y gives 31 March of Y+1.
        /// Every month 1 to 12 has a case, so the initial dt is always replaced.
        /// </summary>
        private DateTime DataCompetenza()
        {
            DateTime dt = PNCorrente.DataDocumento!.Value;
            switch (PNCorrente.DataDocumento!.Value.Month)
            {
                case 1:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 6, 30);
                    break;
                case 2:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 6, 30);
                    break;
                case 3:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 6, 30);
                    break;
                case 4:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 9, 30);
                    break;
                case 5:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 9, 30);
                    break;
                case 6:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 9, 30);
                    break;
                case 7:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 12, 31);
                    break;
                case 8:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 12, 31);
                    break;
                case 9:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year, 12, 31);
                    break;
                case 10:
                    // Documents from October to December roll into the following year.
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year + 1, 3, 31);
                    break;
                case 11:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year + 1, 3, 31);
                    break;
                case 12:
                    dt = new DateTime(PNCorrente.DataDocumento.Value.Year + 1, 3, 31);
                    break;
            }
            return dt;
        }

        /// <summary>
        /// Applies the cross-year rules of ctrDataDocumento to the competence date, without any
        /// input dialog and reporting through VisualizzaMessaggio. It then refreshes
        /// DataRegistroIva and the liquidation data and returns the result of
        /// ControlloLiquidazione(true).
        /// </summary>
        internal bool ctrDatacompetenza()
        {
            if (PNCorrente == null)
                return true;
            // A competence date is mandatory here, unlike in ctrDataDocumento.
            if (PNCorrente.DataCompetenza == null)
            {
                VisualizzaMessaggio("Data competenza iva obbligatoria", "T", "E");
                return false;
            }
            // Same cross-year conditions as in ctrDataDocumento.
            if (PNCorrente.DataDocumento != null && PNCorrente.DataDocumento.Value.Year != PNCorrente.DataRegistrazione.Year && ModelloCorrente.TipoModello != "ISC" && ModelloCorrente.TipoModello != "PSF")
            {
                if (ModelloCorrente.RegistroIVA == "A" && (SezionaleCorrente.swIvaPerCassa == null || SezionaleCorrente.swIvaPerCassa == false) && PNCorrente.DataRegistrazione.Year > 2017 && PNCorrente.DataDocumento!.Value.Year == PNCorrente.DataRegistrazione.Year - 1)
                {
                    // Registrations after 30 April pass this branch with no further checks.
                    DateTime dtfine = new DateTime(PNCorrente.DataRegistrazione.Year, 4, 30);
                    if (PNCorrente.DataRegistrazione <= dtfine)
                    {

                        // The receipt date must already be stored by ctrDataDocumento and lie
                        // between the document and registration dates.
                        if (PNCorrente.DataRicezioneDocumento == null || PNCorrente.DataRicezioneDocumento < PNCorrente.DataDocumento || PNCorrente.DataRicezioneDocumento > PNCorrente.DataRegistrazione)
                        {
                            VisualizzaMessaggio("Data ricezione documento errata ", "T", "E");
                            return false;
                        }

                        // dt is the upper bound. It starts as DataCompetenza itself, so the next
                        // check fails only when the receipt year differs from the registration
                        // year, which caps competence at 31 December of the previous year.
                        DateTime? dt = PNCorrente.DataCompetenza;
                        if (PNCorrente.DataRicezioneDocumento!.Value.Year != PNCorrente.DataRegistrazione.Year)
                            dt = new DateTime(PNCorrente.DataRegistrazione.Year - 1, 12, 31);

                        if (PNCorrente.DataCompetenza > dt)
                        {
                            VisualizzaMessaggio("Data competenza errata" + Environment.NewLine + " Superiore fine trimestre successivo " + dt!.Value.ToShortDateString(), "T", "E");
                            return false;
                        }
                        // Inside this window the competence date may not precede the document
                        // date, with no confirmation offered.
                        if (PNCorrente.DataCompetenza < PNCorrente.DataDocumento!)
                        {
                            VisualizzaMessaggio("Data competenza errata" + Environment.NewLine + " Inferiore alla data documento " + PNCorrente.DataDocumento.Value.ToShortDateString(), "T", "E");
                            return false;
                        }
                        DateTime? dt1 = PNCorrente.DataCompetenza;
                        // A competence year different from the registration year again requires a
                        // swIvaDifferita causale.
                        if (dt1!.Value.Year != PNCorrente.DataRegistrazione.Year && CausaleCorrente.swIvaDifferita != true)
                        {
                            VisualizzaMessaggio("Utilizzare una causale con l'opzione IVA differita", "T", "E");
                            return false;
                        }
                    }
                }
            }
            else
            {
                // Reached when the document date is missing, when the years match, or when the
                // model is "ISC" or "PSF"; the inner test keeps only same-year documents on other
                // models.
                if (PNCorrente.DataDocumento != null && PNCorrente.DataDocumento.Value.Year == PNCorrente.DataRegistrazione.Year && ModelloCorrente.TipoModello != "ISC" && ModelloCorrente.TipoModello != "PSF")
                {
                    // Applies to register "A" without swIvaPerCassa when the registration month is
                    // later than the document month.
                    if (ModelloCorrente.RegistroIVA == "A" && (SezionaleCorrente.swIvaPerCassa == null || SezionaleCorrente.swIvaPerCassa == false) && PNCorrente.DataRegistrazione.Month > PNCorrente.DataDocumento.Value.Month)
                    {
                        // A same-year document from an earlier month, registered after the 16th,
                        // must have bridator accrual month equal to the registration month. For
                        // example, a document dated 10 March registered on 20 April needs an April
                        // accrual date.
                        if (PNCorrente.DataRegistrazione.Day > 16 && PNCorrente.DataCompetenza.Value.Month != PNCorrente.DataRegistrazione.Month)
                        {
                            VisualizzaMessaggio("Data competenza errata" + Environment.NewLine + " Data registrazione superiore al 16 del mese ", "T", "E");
                            return false;
                        }
                    }
                }
            }
            // A competence date before the document date needs confirmation; with a null
            // DataDocumento the lifted comparison is false and no prompt appears.
            if (PNCorrente.DataCompetenza < PNCorrente.DataDocumento!)
            {
                if (System.Windows.MessageBox.Show("Data compentenza inferiore a data documento. Confermi?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                    return false;
            }
            // DataRegistroIva and LetturaLiquidazione run before ControlloLiquidazione(true),
            // whose result becomes the method's result.
            DataRegistroIva();
            LetturaLiquidazione();
            return ControlloLiquidazione(true);
        }

        /// <summary>
        /// When both ids are non-zero, the ListaCommesse entry with that Id must have Cantiere
        /// equal to idcantiere; if either id is null or zero the check passes. tipoerrore is passed
        /// where the other checks here pass "T".
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
        {
            Aziendeappaltocommessa MyEl = new Aziendeappaltocommessa();
            if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                MyEl = ListaCommesse.Where(dati => dati.Id == idappaltocommessa).First();
                if (idcantiere != MyEl.Cantiere)
                {
                    VisualizzaMessaggio("Cantiere non appartenente all'appalto", tipoerrore, "E");
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Builds a default description only for a new registration (Id 0) with an empty
        /// description. It uses the clifor's RagionprineVane (empty without a clifor) and the
        /// causale's additional-description settings.
        /// </summary>
        internal void DescrizioneAggiuntiva()
        {
            if (PNCorrente.Id == 0 && string.IsNullOrEmpty(PNCorrente.DescrizioneRegistrazione))
            {
                string strDescrizione = string.Empty;
                if (CliforCorrente != null)
                    strDescrizione = CliforCorrente.RagionprineVane;
                PNCorrente.DescrizioneRegistrazione = MovimentiContabili.CalcoloDescrizione(PNCorrente, strDescrizione, PNCorrente.DescrizioneRegistrazione, CausaleCorrente.DescrizioneAggiuntivaTipo, CausaleCorrente.DescrizioneAggiuntivaDescrizione, CausaleCorrente.DescrizioneAggiuntivaDescr1, CausaleCorrente.DescrizioneAggiuntivaTipo1, CausaleCorrente.DescrizioneAggiuntivaDescr2, CausaleCorrente.DescrizioneAggiuntivaTipo2);
            }
        }

        /// <summary>
        /// Saves the registration before redrawing the panel.
        /// </summary>
        internal void FocusDescrizione()
        {
            SalvaPN();
            DisegnaPannello();
        }

        /// <summary>
        /// swDescrizioneAggiuntiva stays true unless a description already exists and
        /// DgContabilita.swDescrizioneAggiuntivaRigo is true.
        /// </summary>
        internal void ctrDescrizioneAggiuntivaRigo()
        {
            swDescrizioneAggiuntiva = true;
            if (!string.IsNullOrEmpty(PNCorrente.DescrizioneRegistrazione) && DgContabilita.swDescrizioneAggiuntivaRigo == true)
                swDescrizioneAggiuntiva = false;
        }



        /// <summary>
        /// Takes the first IVA row of the registration, or null when the list is empty, and hands
        /// it to PreparaNuovoIva.
        /// </summary>
        internal void FocusIva()
        {
            IvaCorrente = PNCorrente.ListaIva.Select(dati => dati).FirstOrDefault();
            PreparaNuovoIva(IvaCorrente);
        }
    }
}
