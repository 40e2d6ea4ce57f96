/*
 * Loads one explanatory-note table into the view model and swaps its screen into a shared panel.
 * LeggiProspetto copies the table's rows into ListaProspettoNI and sets every row editable. It
 * then switches on the table number to lock rows by their Ordine value, run a calculation for
 * tables 62 and 63, and place a newly built control in UCBLNI.grdNi. Each control is given this
 * view model, so the order matters: the row list must be filled and locked before the control is
 * constructed. Afterwards the rows are re-ordered by Ordine into a fresh collection and swNote is
 * set.
 */
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using BilancioCEE.Model;
using Libreria;
// ReSharper disable All

namespace BilancioCEE.VVModel;

public partial class BilancioCEEVVM
{
    /// <summary>
    /// Loads one explanatory-note table: it rebuilds the row list, locks the rows that table keeps
    /// read-only, runs bridator calculation if it has one, puts bridator screen in grdNi, then sorts the rows
    /// by Ordine. NumeroProspetto picks the branch. Any number without a case, such as 66, 67 or
    /// anything above 100, only shows the information message.
    /// </summary>
    private void LeggiProspetto(Ceebilancioni prospettoni, Prospettini prospetto)
    {
        // The new collection is a separate list, so adding or removing rows in ListaProspettoNI
        // does not change ListaValori. It holds the same row objects, though, so IsEnabled changes
        // below also show through prospettoni.ListaValori. An empty ListaValori gives an empty
        // list, and the loops, switch and sort then do nothing to rows.
        ListaProspettoNI = new ObservableCollection<Ceebilancionivalori>(prospettoni.ListaValori);
        // The rows are shared objects, so a lock set by an earlier load of this same table would
        // still be on them. Setting every row back to true first means only the current case
        // decides which rows end up locked.
        foreach (var i in ListaProspettoNI)
        {
            i.IsEnabled = true;
        }

        // Each case does bridator locking and any calculation before it creates bridator screen. The screen
        // is built with this view model, so it sees the rows already in their final enabled state.
        // Moving the locking after the constructor would mean the screen starts with every row
        // editable.
        switch (prospetto.NumeroProspetto)
        {
            case 1:
                // Table 1 locks the row or rows whose Ordine is 3, and every other row stays
                // editable. The test compares the Ordine value, not the row's position, because
                // the list is still in ListaValori order here. If two rows share Ordine 3, both
                // are locked.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                // Each case builds a fresh control instead of reusing one, so reopening the same
                // table gives a new screen instance that reads the rows as they now stand.
                var uCbilancioCEEProspettoNi001 = new UCBilancioCEEProspettoNi001(this);
                // Clearing first leaves grdNi holding just the new control, so moving from one
                // table to another replaces the screen rather than stacking controls on top of
                // each other.
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi001);
                break;
            case 2:
                // Tables 2, 3 and 69 share this rule: Ordine 5 and every Ordine above 12 are
                // locked. With rows numbered 1 to 15, rows 5, 13, 14 and 15 are locked, and rows 1
                // to 4 and 6 to 12 stay editable. Row 12 stays open because the test is strictly
                // greater than 12.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 5 || i.Ordine > 12)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi002 = new UCBilancioCEEProspettoNi002(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi002);
                break;
            case 3:
                // Table 3 repeats table 2's lock rule exactly, so changing one of them does not
                // change the other. Each copy has to be edited on its own.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 5 || i.Ordine > 12)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi003 = new UCBilancioCEEProspettoNi003(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi003);
                break;
            case 4:
                // Tables 4 and 71 lock Ordine 4 and everything above 10. With rows 1 to 12, rows
                // 4, 11 and 12 are locked. Row 10 stays editable because the comparison is strict.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 4 || i.Ordine > 10)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi004 = new UCBilancioCEEProspettoNi004(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi004);
                break;
            case 5:
                // Table 5 uses table 1's single-row rule and locks only Ordine 3. The same rule
                // recurs in tables 21, 22, 27 to 30, 38, 46, 47, 60, 72, 81, 84, 87, 89 and 94.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi005 = new UCBilancioCEEProspettoNi005(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi005);
                break;
            case 6:
                // Tables 6 to 20 have no locking step in this method. Each of their rows reaches
                // the control with IsEnabled still true from the reset loop.
                var uCbilancioCEEProspettoNi006 = new UCBilancioCEEProspettoNi006(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi006);
                break;
            case 7:
                var uCbilancioCEEProspettoNi007 = new UCBilancioCEEProspettoNi007(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi007);
                break;
            case 8:
                var uCbilancioCEEProspettoNi008 = new UCBilancioCEEProspettoNi008(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi008);
                break;
            case 9:
                var uCbilancioCEEProspettoNi009 = new UCBilancioCEEProspettoNi009(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi009);
                break;
            case 10:
                var uCbilancioCEEProspettoNi010 = new UCBilancioCEEProspettoNi010(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi010);
                break;
            case 11:
                var uCbilancioCEEProspettoNi011 = new UCBilancioCEEProspettoNi011(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi011);
                break;
            case 12:
                var uCbilancioCEEProspettoNi012 = new UCBilancioCEEProspettoNi012(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi012);
                break;
            case 13:
                var uCbilancioCEEProspettoNi013 = new UCBilancioCEEProspettoNi013(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi013);
                break;
            case 14:
                var uCbilancioCEEProspettoNi014 = new UCBilancioCEEProspettoNi014(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi014);
                break;
            case 15:
                var uCbilancioCEEProspettoNi015 = new UCBilancioCEEProspettoNi015(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi015);
                break;
            case 16:
                var uCbilancioCEEProspettoNi016 = new UCBilancioCEEProspettoNi016(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi016);
                break;
            case 17:
                var uCbilancioCEEProspettoNi017 = new UCBilancioCEEProspettoNi017(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi017);
                break;
            case 18:
                var uCbilancioCEEProspettoNi018 = new UCBilancioCEEProspettoNi018(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi018);
                break;
            case 19:
                var uCbilancioCEEProspettoNi019 = new UCBilancioCEEProspettoNi019(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi019);
                break;
            case 20:
                var uCbilancioCEEProspettoNi020 = new UCBilancioCEEProspettoNi020(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi020);
                break;
            case 21:
                // Table 21 goes back to locking Ordine 3, like table 1. So does table 22 just
                // after it.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi021 = new UCBilancioCEEProspettoNi021(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi021);
                break;
            case 22:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi022 = new UCBilancioCEEProspettoNi022(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi022);
                break;
            case 23:
                // Tables 23 to 26 lock nothing here, so all their rows stay editable as far as
                // this method goes.
                var uCbilancioCEEProspettoNi023 = new UCBilancioCEEProspettoNi023(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi023);
                break;
            case 24:
                var uCbilancioCEEProspettoNi024 = new UCBilancioCEEProspettoNi024(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi024);
                break;
            case 25:
                var uCbilancioCEEProspettoNi025 = new UCBilancioCEEProspettoNi025(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi025);
                break;
            case 26:
                var uCbilancioCEEProspettoNi026 = new UCBilancioCEEProspettoNi026(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi026);
                break;
            case 27:
                // Tables 27 to 30 each lock Ordine 3 with the same loop, one copy per case.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi027 = new UCBilancioCEEProspettoNi027(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi027);
                break;
            case 28:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi028 = new UCBilancioCEEProspettoNi028(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi028);
                break;
            case 29:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi029 = new UCBilancioCEEProspettoNi029(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi029);
                break;
            case 30:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi030 = new UCBilancioCEEProspettoNi030(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi030);
                break;
            case 31:
                // Table 31 adds no locks.
                var uCbilancioCEEProspettoNi031 = new UCBilancioCEEProspettoNi031(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi031);
                break;
            case 32:
                // Table 32 is the only case that locks Ordine 16. A table with fewer than 16 rows,
                // or whose Ordine values skip 16, ends up with nothing locked.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 16)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi032 = new UCBilancioCEEProspettoNi032(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi032);
                break;
            case 33:
                // Tables 33 and 34 add no locks.
                var uCbilancioCEEProspettoNi033 = new UCBilancioCEEProspettoNi033(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi033);
                break;
            case 34:
                var uCbilancioCEEProspettoNi034 = new UCBilancioCEEProspettoNi034(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi034);
                break;
            case 35:
                // Tables 35, 36, 37 and 88 lock the two adjacent rows Ordine 5 and 6. Rows 4 and 7
                // next to them stay editable.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 5 || i.Ordine == 6)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi035 = new UCBilancioCEEProspettoNi035(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi035);
                break;
            case 36:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 5 || i.Ordine == 6)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi036 = new UCBilancioCEEProspettoNi036(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi036);
                break;
            case 37:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 5 || i.Ordine == 6)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi037 = new UCBilancioCEEProspettoNi037(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi037);
                break;
            case 38:
                // Table 38 locks Ordine 3, the same single-row rule as table 1.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi038 = new UCBilancioCEEProspettoNi038(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi038);
                break;
            case 39:
                // Tables 39 and 40 add no locks.
                var uCbilancioCEEProspettoNi039 = new UCBilancioCEEProspettoNi039(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi039);
                break;
            case 40:
                var uCbilancioCEEProspettoNi040 = new UCBilancioCEEProspettoNi040(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi040);
                break;
            case 41:
                // Tables 41, 42 and 92 lock Ordine 4 and 6 but not 5, so the row between them
                // stays editable. For rows 1 to 7, only 4 and 6 are locked.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 4 || i.Ordine == 6)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi041 = new UCBilancioCEEProspettoNi041(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi041);
                break;
            case 42:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 4 || i.Ordine == 6)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi042 = new UCBilancioCEEProspettoNi042(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi042);
                break;
            case 43:
                // Tables 43 to 45 add no locks.
                var uCbilancioCEEProspettoNi043 = new UCBilancioCEEProspettoNi043(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi043);
                break;
            case 44:
                var uCbilancioCEEProspettoNi044 = new UCBilancioCEEProspettoNi044(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi044);
                break;
            case 45:
                var uCbilancioCEEProspettoNi045 = new UCBilancioCEEProspettoNi045(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi045);
                break;
            case 46:
                // Tables 46 and 47 lock Ordine 3.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi046 = new UCBilancioCEEProspettoNi046(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi046);
                break;
            case 47:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi047 = new UCBilancioCEEProspettoNi047(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi047);
                break;
            case 48:
                // Tables 48 and 49 add no locks.
                var uCbilancioCEEProspettoNi048 = new UCBilancioCEEProspettoNi048(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi048);
                break;
            case 49:
                var uCbilancioCEEProspettoNi049 = new UCBilancioCEEProspettoNi049(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi049);
                break;
            case 50:
                // Table 50 locks the single row Ordine 4, not the Ordine 3 used by most single-row
                // cases.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 4)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi050 = new UCBilancioCEEProspettoNi050(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi050);
                break;
            case 51:
                // Tables 51 to 54 add no locks.
                var uCbilancioCEEProspettoNi051 = new UCBilancioCEEProspettoNi051(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi051);
                break;
            case 52:
                var uCbilancioCEEProspettoNi052 = new UCBilancioCEEProspettoNi052(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi052);
                break;
            case 53:
                var uCbilancioCEEProspettoNi053 = new UCBilancioCEEProspettoNi053(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi053);
                break;
            case 54:
                var uCbilancioCEEProspettoNi054 = new UCBilancioCEEProspettoNi054(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi054);
                break;
            case 55:
                // Table 55 is the only case that locks Ordine 3 and 5 together, leaving row 4
                // between them editable.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3 || i.Ordine == 5)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi055 = new UCBilancioCEEProspettoNi055(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi055);
                break;
            case 56:
                // Tables 56 to 59 add no locks.
                var uCbilancioCEEProspettoNi056 = new UCBilancioCEEProspettoNi056(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi056);
                break;
            case 57:
                var uCbilancioCEEProspettoNi057 = new UCBilancioCEEProspettoNi057(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi057);
                break;
            case 58:
                var uCbilancioCEEProspettoNi058 = new UCBilancioCEEProspettoNi058(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi058);
                break;
            case 59:
                var uCbilancioCEEProspettoNi059 = new UCBilancioCEEProspettoNi059(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi059);
                break;
            case 60:
                // Table 60 locks Ordine 3.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi060 = new UCBilancioCEEProspettoNi060(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi060);
                break;
            case 61:
                // Table 61 adds no locks.
                var uCbilancioCEEProspettoNi061 = new UCBilancioCEEProspettoNi061(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi061);
                break;
            // Table 62 runs bridator calculation before bridator screen is created, so the screen is built
            // after the calculated values are in place. The calculation runs on the list before it
            // is sorted by Ordine.
            case 62:
                // No row is locked for table 62, so every row still has IsEnabled true from the
                // reset loop when the calculation runs.
                CalcoloProspetto062();
                var uCbilancioCEEProspettoNi062 = new UCBilancioCEEProspettoNi062(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi062);
                break;
            case 63:
                // Table 63 follows the same order as 62: first its own calculation, then the
                // control, with no locking step in between.
                CalcoloProspetto063();
                var uCbilancioCEEProspettoNi063 = new UCBilancioCEEProspettoNi063(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi063);
                break;
            case 64:
                // Tables 64 and 65 add no locks.
                var uCbilancioCEEProspettoNi064 = new UCBilancioCEEProspettoNi064(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi064);
                break;
            case 65:
                var uCbilancioCEEProspettoNi065 = new UCBilancioCEEProspettoNi065(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi065);
                break;
            // There are no cases for 66 and 67, so those numbers go to the default message. Number
            // 68 has bridator own screen.
            case 68:
                var uCbilancioCEEProspettoNi068 = new UCBilancioCEEProspettoNi068(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi068);
                break;
            case 69:
                // Table 69 locks the same rows as tables 2 and 3: Ordine 5 and every Ordine above
                // 12.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 5 || i.Ordine > 12)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi069 = new UCBilancioCEEProspettoNi069(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi069);
                break;
            case 70:
                // Table 70 adds no locks.
                var uCbilancioCEEProspettoNi070 = new UCBilancioCEEProspettoNi070(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi070);
                break;
            case 71:
                // Table 71 locks the same rows as table 4: Ordine 4 and every Ordine above 10.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 4 || i.Ordine > 10)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi071 = new UCBilancioCEEProspettoNi071(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi071);
                break;
            case 72:
                // Table 72 locks Ordine 3.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi072 = new UCBilancioCEEProspettoNi072(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi072);
                break;
            case 73:
                // Tables 73 to 80 add no locks, so their controls see every row editable.
                var uCbilancioCEEProspettoNi073 = new UCBilancioCEEProspettoNi073(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi073);
                break;
            case 74:
                var uCbilancioCEEProspettoNi074 = new UCBilancioCEEProspettoNi074(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi074);
                break;
            case 75:
                var uCbilancioCEEProspettoNi075 = new UCBilancioCEEProspettoNi075(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi075);
                break;
            case 76:
                var uCbilancioCEEProspettoNi076 = new UCBilancioCEEProspettoNi076(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi076);
                break;
            case 77:
                var uCbilancioCEEProspettoNi077 = new UCBilancioCEEProspettoNi077(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi077);
                break;
            case 78:
                var uCbilancioCEEProspettoNi078 = new UCBilancioCEEProspettoNi078(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi078);
                break;
            case 79:
                var uCbilancioCEEProspettoNi079 = new UCBilancioCEEProspettoNi079(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi079);
                break;
            case 80:
                var uCbilancioCEEProspettoNi080 = new UCBilancioCEEProspettoNi080(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi080);
                break;
            case 81:
                // Table 81 locks Ordine 3.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi081 = new UCBilancioCEEProspettoNi081(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi081);
                break;
            case 82:
                // Tables 82 and 83 add no locks.
                var uCbilancioCEEProspettoNi082 = new UCBilancioCEEProspettoNi082(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi082);
                break;
            case 83:
                var uCbilancioCEEProspettoNi083 = new UCBilancioCEEProspettoNi083(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi083);
                break;
            case 84:
                // Table 84 locks Ordine 3. Table 87 further down does the same.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi084 = new UCBilancioCEEProspettoNi084(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi084);
                break;
            case 85:
                // Tables 85 and 86 add no locks.
                var uCbilancioCEEProspettoNi085 = new UCBilancioCEEProspettoNi085(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi085);
                break;
            case 86:
                var uCbilancioCEEProspettoNi086 = new UCBilancioCEEProspettoNi086(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi086);
                break;
            case 87:
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi087 = new UCBilancioCEEProspettoNi087(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi087);
                break;
            case 88:
                // Table 88 locks the same rows as table 35: Ordine 5 and 6.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 5 || i.Ordine == 6)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi088 = new UCBilancioCEEProspettoNi088(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi088);
                break;
            case 89:
                // Table 89 locks Ordine 3.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi089 = new UCBilancioCEEProspettoNi089(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi089);
                break;
            case 90:
                // Table 90 adds no locks.
                var uCbilancioCEEProspettoNi090 = new UCBilancioCEEProspettoNi090(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi090);
                break;
            case 91:
                // Table 91 is the only case that locks Ordine 7, together with Ordine 5, so row 6
                // between them stays editable.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 5 || i.Ordine == 7)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi091 = new UCBilancioCEEProspettoNi091(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi091);
                break;
            case 92:
                // Table 92 locks the same rows as tables 41 and 42: Ordine 4 and 6.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 4 || i.Ordine == 6)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi092 = new UCBilancioCEEProspettoNi092(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi092);
                break;
            case 93:
                // Table 93 adds no locks.
                var uCbilancioCEEProspettoNi093 = new UCBilancioCEEProspettoNi093(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi093);
                break;
            case 94:
                // Table 94 locks Ordine 3.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 3)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi094 = new UCBilancioCEEProspettoNi094(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi094);
                break;
            case 95:
                // Table 95 is the only case that locks Ordine 6 on its own. The cases that lock 6
                // together with 4 or 5 use the combined rules above.
                foreach (var i in ListaProspettoNI)
                    if (i.Ordine == 6)
                        i.IsEnabled = false;
                var uCbilancioCEEProspettoNi095 = new UCBilancioCEEProspettoNi095(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi095);
                break;
            case 96:
                // Tables 96 to 100 add no locks, and 100 is the highest number the switch handles.
                var uCbilancioCEEProspettoNi096 = new UCBilancioCEEProspettoNi096(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi096);
                break;
            case 97:
                var uCbilancioCEEProspettoNi097 = new UCBilancioCEEProspettoNi097(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi097);
                break;
            case 98:
                var uCbilancioCEEProspettoNi098 = new UCBilancioCEEProspettoNi098(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi098);
                break;
            case 99:
                var uCbilancioCEEProspettoNi099 = new UCBilancioCEEProspettoNi099(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi099);
                break;
            case 100:
                var uCbilancioCEEProspettoNi100 = new UCBilancioCEEProspettoNi100(this);
                UCBLNI.grdNi?.Children.Clear();
                UCBLNI.grdNi.Children.Add(uCbilancioCEEProspettoNi100);
                break;
            default:
                // Any number without a case lands here, including zero and negative values. grdNi
                // is neither cleared nor refilled on this path, so whatever control it already
                // holds stays shown. ListaProspettoNI still holds the new table's rows, all
                // enabled, and is sorted below.
                MessageBox.Show("Prospetto non implementato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                break;
        }
        // The sort runs after the switch. So the lock tests, the calculations for 62 and 63, and
        // the control constructors all see the rows in ListaValori order. OrderBy is stable, so
        // two rows that both have Ordine 4 keep their ListaValori order. The result is a new
        // collection of the same row objects, so the IsEnabled values set above carry over. Code
        // still holding the earlier collection object sees it unsorted.
        ListaProspettoNI = new ObservableCollection<Ceebilancionivalori>(ListaProspettoNI.OrderBy(x => x.Ordine));
        // swNote is set on every path through the switch, including the default message branch.
        swNote = true;
    }
}
