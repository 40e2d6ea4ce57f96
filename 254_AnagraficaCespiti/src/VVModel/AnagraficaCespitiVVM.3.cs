/*
 * Validates the movement being edited for the current asset and picks the detail control shown for
 * it. ctrMovimento checks CespiteMovimentoCorrente against TotaliCespiti and the asset's
 * ListaMovimenti. When swMsg is set, each failed rule warns the user, rewrites the movement's type
 * or date and focuses cboTipoMovimento on UCAC. ctrImporto checks only the movement value and
 * always warns. VisualizzaUCMovimenti rebuilds UCAC.grdLista and the swAc/swVendita visibility
 * flags from TipoMovimento, so all three act on whichever movement is current when called.
 */
using AnagraficaCespiti.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Returns true only if the current movement passes every rule. With swMsg false it only
        /// checks and changes nothing, so it can be used silently. With swMsg true each failure
        /// shows a warning and steers the form by overwriting TipoMovimento (and sometimes
        /// DataMovimento) on the movement itself. Several messages can appear in one call, because
        /// the three general checks run independently before the type switch.
        /// </summary>
        internal bool ctrMovimento(bool swMsg)
        {
            // Starts true. Every failed rule sets it to false and nothing sets it back, so a
            // single failure decides the result.
            bool Ritorno = true;
            // Only the acquisition movement may carry a date before the asset's acquisition date.
            // The check is skipped when IsNullOrZero is true for the date, so an unset date is not
            // rejected here.
            if (CespiteMovimentoCorrente.TipoMovimento != "AC" && CespiteMovimentoCorrente.DataMovimento < TotaliCespiti.DataAcquisto && !CespiteMovimentoCorrente.DataMovimento.IsNullOrZero())
            {
                if (swMsg)
                {
                    MessageBox.Show("Data movimento inferiore data acquisto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    // Clearing the date forces the user to type a new one instead of leaving the
                    // rejected value in place.
                    CespiteMovimentoCorrente.DataMovimento = DateTime.MinValue;
                }
                Ritorno = false;
            }
            // When the asset has no movements yet, the first one must be of type AC. Any other
            // type is rejected and, with messages on, the type is switched to AC.
            if (CespiteMovimentoCorrente.TipoMovimento != "AC" && CespiteCorrente.ListaMovimenti.Count() == 0)
            {
                if (swMsg)
                {
                    MessageBox.Show("Inserire prima il movimento di acquisto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    CespiteMovimentoCorrente.TipoMovimento = "AC";
                    UCAC.cboTipoMovimento.Focus();
                }
                Ritorno = false;
            }

            // Once the net value in the totals is zero and the asset already has movements, a new
            // movement (Id 0) of any non-empty type other than VE or PE is refused. Existing
            // movements (Id not 0) are not blocked here, so they can still be edited.
            if (TotaliCespiti != null && TotaliCespiti.ValoreNetto == 0 && CespiteCorrente.ListaMovimenti.Count() != 0 && CespiteMovimentoCorrente.TipoMovimento != "VE" && CespiteMovimentoCorrente.TipoMovimento != "PE"  && CespiteMovimentoCorrente.Id==0 && !string.IsNullOrEmpty(CespiteMovimentoCorrente.TipoMovimento))
            {
                if (swMsg)
                {
                    MessageBox.Show("Possibile inserire sono vendite e/o perdite", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    CespiteMovimentoCorrente.TipoMovimento = "VE";
                    UCAC.cboTipoMovimento.Focus(); 
                }
                Ritorno = false;
            }

            // The per-type rules run only when all three general checks passed. With messages on,
            // this keeps a single failure from producing a chain of warnings and type rewrites.
            if (CespiteMovimentoCorrente != null && Ritorno)
            {
                switch (CespiteMovimentoCorrente.TipoMovimento)
                {
                    case "AC":
                        // At most one AC per asset, whatever the date. Excluding the movement's
                        // own Id lets an already saved acquisition be edited without matching
                        // itself.
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "AC" && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Acquisto già esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                // After a duplicate is found the type falls back to FO, as it does
                                // in every per-type branch below.
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        break;
                    case "RI":
                        // RI, SV, PR, NC, VE and PE are unique per exact date. For example, an RI
                        // on 30/06 and a new RI on 31/12 of the same year are both accepted, but a
                        // second RI on 30/06 is not.
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "RI" && x.DataMovimento == CespiteMovimentoCorrente.DataMovimento && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Rivalutazione già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        break;
                    case "SV":
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "SV" && x.DataMovimento == CespiteMovimentoCorrente.DataMovimento && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Svalutazione già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        break;
                    case "PR":
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "PR" && x.DataMovimento == CespiteMovimentoCorrente.DataMovimento && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Plusvalenza reinvestita già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        break;
                    // SI has no uniqueness rule, so it always passes this switch.
                    case "SI":
                        break;
                    case "NC":
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "NC" && x.DataMovimento == CespiteMovimentoCorrente.DataMovimento && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Nota credito già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        break;
                    case "ND":

                        // ND, FO and FA are unique per calendar year. An existing ND dated
                        // 31/03/2021 blocks a new ND dated 31/12/2021, because both years are
                        // 2021.
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "ND" && x.DataMovimento.Year == CespiteMovimentoCorrente.DataMovimento.Year && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Quota non deducibile già esistente nell'anno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();

                            }
                            Ritorno = false;
                        }
                        break;
                    case "FO":
                        // FO and FA exclude each other within a year. First a second FO in the
                        // same year is rejected, and only then is an FA in that year looked for.
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "FO" && x.DataMovimento.Year == CespiteMovimentoCorrente.DataMovimento.Year && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Fondo ordinario già esistente nell'anno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                // The date is cleared as well as the type, because the conflict
                                // depends on the year and keeping the date would leave the same
                                // clash.
                                CespiteMovimentoCorrente.DataMovimento = DateTime.MinValue;
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        else
                        {
                            // This cross check does not exclude the current Id. It looks only for
                            // movements of the other type, FA.
                            if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "FA" && x.DataMovimento.Year == CespiteMovimentoCorrente.DataMovimento.Year).Count() != 0)
                            {
                                if (swMsg)
                                {
                                    MessageBox.Show("Esiste già fondo anticipato nell'anno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                    CespiteMovimentoCorrente.TipoMovimento = "FO";
                                    CespiteMovimentoCorrente.DataMovimento = DateTime.MinValue;
                                    UCAC.cboTipoMovimento.Focus();
                                }
                                Ritorno = false;
                            }
                        }
                        break;
                    case "FA":
                        // Mirror of the FO branch: one FA per year, and then no FO may exist in
                        // that year.
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "FA" && x.DataMovimento.Year == CespiteMovimentoCorrente.DataMovimento.Year && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Fondo anticipato già esistente nell'anno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.DataMovimento = DateTime.MinValue;
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        else
                        {
                            if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "FO" && x.DataMovimento.Year == CespiteMovimentoCorrente.DataMovimento.Year).Count() != 0)
                            {
                                if (swMsg)
                                {
                                    MessageBox.Show("Esiste già fondo ordinario nell'anno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                    CespiteMovimentoCorrente.DataMovimento = DateTime.MinValue;
                                    CespiteMovimentoCorrente.TipoMovimento = "FO";
                                    UCAC.cboTipoMovimento.Focus();
                                }
                                Ritorno = false;
                            }
                        }
                        break;
                    case "VE":
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "VE" && x.DataMovimento == CespiteMovimentoCorrente.DataMovimento && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Vendita già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        // A definitive sale (swVenditaParziale null or false) is refused if
                        // another definitive VE exists on any date. Partial sales skip this check
                        // and the next, so several partial sales can coexist.
                        if (!CespiteMovimentoCorrente.swVenditaParziale.GetValueOrDefault()  &&  CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "VE" && x.swVenditaParziale.GetValueOrDefault() == false && x.Id != CespiteMovimentoCorrente.Id).FirstOrDefault()!=null)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Vendita definitiva già esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        // A definitive sale is also refused when a definitive PE already exists.
                        // The three VE checks are separate ifs, so one save can show up to three
                        // warnings.
                        if (!CespiteMovimentoCorrente.swVenditaParziale.GetValueOrDefault() && CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "PE" && x.swVenditaParziale.GetValueOrDefault() == false && x.Id != CespiteMovimentoCorrente.Id).FirstOrDefault() != null)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Esistente già una perdita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        break;
                    case "PE":
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "PE" && x.DataMovimento == CespiteMovimentoCorrente.DataMovimento && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Perdita già esistente nella data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }

                        // PE follows the same scheme as VE. A definitive loss conflicts with any
                        // other definitive PE and, in the next check, with any definitive VE.
                        if (!CespiteMovimentoCorrente.swVenditaParziale.GetValueOrDefault() && CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "PE" && x.swVenditaParziale.GetValueOrDefault() == false && x.Id != CespiteMovimentoCorrente.Id).FirstOrDefault() != null)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Perdita definitiva già esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        if (!CespiteMovimentoCorrente.swVenditaParziale.GetValueOrDefault() && CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "VE" && x.swVenditaParziale.GetValueOrDefault() == false && x.Id != CespiteMovimentoCorrente.Id).FirstOrDefault() != null)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Esistente già una vendita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }

                        break;
                    case "MV":
                        // MV and PV allow at most one of each per asset on any date, and they
                        // exclude each other. A PV is looked for only when no other MV exists.
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "MV" &&  x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Minusvalenza già esistente ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        else
                        {
                            if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "PV" && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                            {
                                if (swMsg)
                                {
                                    MessageBox.Show("Esiste già plusvalenza", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                    CespiteMovimentoCorrente.TipoMovimento = "FO";
                                    UCAC.cboTipoMovimento.Focus();
                                }
                                Ritorno = false;
                            }
                        }
                        break;
                    case "PV":
                        // Mirror of MV: a second PV is rejected first, then any existing MV is
                        // looked for.
                        if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "PV" && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                        {
                            if (swMsg)
                            {
                                MessageBox.Show("Plusvalenza già esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                CespiteMovimentoCorrente.TipoMovimento = "FO";
                                UCAC.cboTipoMovimento.Focus();
                            }
                            Ritorno = false;
                        }
                        else
                        {
                            if (CespiteCorrente.ListaMovimenti.Where(x => x.TipoMovimento == "MV" && x.Id != CespiteMovimentoCorrente.Id).Count() != 0)
                            {
                                if (swMsg)
                                {
                                    MessageBox.Show("Esiste già minusvalenza", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                    CespiteMovimentoCorrente.TipoMovimento = "FO";
                                    UCAC.cboTipoMovimento.Focus();
                                }
                                Ritorno = false;
                            }
                        }
                        break;
                }
            }
            // False when any rule failed. With swMsg on, the movement may already have been
            // changed by then.
            return Ritorno;
        }

        /// <summary>
        /// Checks only ValoreMovimento and always shows its warning, since there is no silent mode.
        /// It returns false when the value is zero for a type that requires an amount.
        /// </summary>
        internal bool ctrImporto()
        {
            bool Ritorno = true;
            // Every type except PE and VE needs a non-zero value.
            if (CespiteMovimentoCorrente.TipoMovimento != "PE" && CespiteMovimentoCorrente.TipoMovimento != "VE" && CespiteMovimentoCorrente.ValoreMovimento == 0)
            { 
                MessageBox.Show("Valore del movimento obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                Ritorno = false;
            }
            // PE and VE need a value only when flagged partial. A VE with swVenditaParziale null
            // counts as definitive, so a zero value is accepted.
            if ((CespiteMovimentoCorrente.TipoMovimento == "PE" || CespiteMovimentoCorrente.TipoMovimento == "VE") && CespiteMovimentoCorrente.swVenditaParziale.GetValueOrDefault()==true && CespiteMovimentoCorrente.ValoreMovimento == 0)
            {
                MessageBox.Show("Valore del movimento obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                Ritorno = false;
            }
            return Ritorno;
        }

        /// <summary>
        /// Rebuilds the detail area for the current movement type. With no current movement it does
        /// nothing, so the previous child control and flags stay as they were.
        /// </summary>
        internal void VisualizzaUCMovimenti()
        {
            if (CespiteMovimentoCorrente != null)
            {
                // Old children are removed first, so switching type never leaves two detail
                // controls stacked in the grid.
                UCAC.grdLista.Children.Clear();
                // Both flags are collapsed before the switch, so swAc ends up visible only for AC
                // and swVendita only for VE.
                swAc = Visibility.Collapsed;
                swVendita = Visibility.Collapsed;
                switch (CespiteMovimentoCorrente.TipoMovimento)
                {
                    // AC and VE share the ACNCVE control and differ only in which flag they make
                    // visible.
                    case ("AC"):
                        UCAnagraficaCespitiMovimentiACNCVE myac = new UCAnagraficaCespitiMovimentiACNCVE(this);
                        UCAC.grdLista.Children.Add(myac);
                        swAc = Visibility.Visible;
                        break;
                    // RI, SV, PR, SI, ND, MV and PV add no control, so the grid stays empty for
                    // them.
                    case ("RI"):
                        break;
                    case ("SV"):
                        break;
                    case ("PR"):
                        break;
                    case ("SI"):
                        break;
                    case ("NC"):
                        swac = Visibility.Collapsed;
                        break;
                    case ("ND"):
                        break;
                    // FO and FA each get a new FOFA control built on this view-model.
                    case ("FO"):
                        UCAnagraficaCespitiMovimentiFOFA myfp = new UCAnagraficaCespitiMovimentiFOFA(this);
                        UCAC.grdLista.Children.Add(myfp);
                        break;
                    case ("FA"):
                        UCAnagraficaCespitiMovimentiFOFA myfa = new UCAnagraficaCespitiMovimentiFOFA(this);
                        UCAC.grdLista.Children.Add(myfa);
                        break;
                    case ("VE"):
                        UCAnagraficaCespitiMovimentiACNCVE myve = new UCAnagraficaCespitiMovimentiACNCVE(this);
                        UCAC.grdLista.Children.Add(myve);
                        swVendita = Visibility.Visible;
                        break;
                    // PE has its own control and changes neither visibility flag.
                    case ("PE"):
                        UCAnagraficaCespitiMovimentiPE mype = new UCAnagraficaCespitiMovimentiPE(this);
                        UCAC.grdLista.Children.Add(mype);
                        break;
                    case ("MV"):
                        break;
                    case ("PV"):
                        break;
                }
            }
        }
    }
}
