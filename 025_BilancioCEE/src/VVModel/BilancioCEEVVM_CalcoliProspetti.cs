/*
 * Fills several balance-sheet tables, each read by number through LeggiProspetto, with figures
 * taken either from other tables or from account balances. One method copies single columns from
 * tables 1, 5, 21, 22, 28 and 29 into table 30 row by row, using the row objects that
 * LeggiValoriNI returns. The other methods get the account list for a code from LeggiValoreCEE and
 * match each account to its entry in SaldiConti. They then total the opening balance, the movement
 * and the closing balance, and write these totals, negated or not, through Arrotonda into fixed
 * rows of tables 33, 35, 36, 37 and 46. Every method does nothing when its target table is null,
 * and each account-based method needs SaldiConti to already hold an entry for every listed
 * account.
 */
using BilancioCEE.Model;
using LibreriaContabilita.Model;
using System;
using System.Linq;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM
    {
        /// <summary>
        /// Copies closing or summary figures from other tables into table 30. Each source table
        /// goes into bridator own column, written row by row for rows 1 to 3 or 1 to 6. The source
        /// tables are expected to be calculated before this runs. Any source table that
        /// LeggiProspetto returns as null leaves bridator column unchanged.
        /// </summary>
        public void CalcoloProspetto030()
        {
            // -- TITOLO B -- //
            // B - Immobilizzazioni + totali

            Ceebilancioni? dati = LeggiProspetto(30);
            // When table 30 is missing, nothing is written and none of the source tables is read.
            if (dati != null)
            {
                // Each LeggiValoriNI call below replaces these two holders.
                // datipassobilancionivalori always holds a row of table 30, and
                // datiattivobilancionivalori holds the row with the same number in the current
                // source table.
                Ceebilancionivalori datipassobilancionivalori = new Ceebilancionivalori();
                Ceebilancionivalori datiattivobilancionivalori = new Ceebilancionivalori();

                // datipassobilancioni is reused for every source table. It is reassigned before
                // each null test, so a null from one read does not stop the blocks after it.
                Ceebilancioni? datipassobilancioni = LeggiProspetto(1);
                if (datipassobilancioni != null)
                {
                    // Rows pair by number: row n of table 30 takes its value from row n of the
                    // source table, so both reads in each step use the same row number.
                    datipassobilancionivalori = LeggiValoriNI(dati, 1);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 1);
                    // Column 03 of table 1 goes into column 01 of table 30. For example, 5000 in
                    // row 2, column 03 of table 1 becomes 5000 in row 2, column 01 of table 30.
                    datipassobilancionivalori.Valore01 = datiattivobilancionivalori.Valore03;

                    datipassobilancionivalori = LeggiValoriNI(dati, 2);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 2);
                    datipassobilancionivalori.Valore01 = datiattivobilancionivalori.Valore03;

                    datipassobilancionivalori = LeggiValoriNI(dati, 3);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 3);
                    datipassobilancionivalori.Valore01 = datiattivobilancionivalori.Valore03;
                }

                // Table 5 supplies six rows, 1 to 6, from its column 05 into column 02.
                datipassobilancioni = LeggiProspetto(5);
                if (datipassobilancioni != null)
                {
                    datipassobilancionivalori = LeggiValoriNI(dati, 1);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 1);
                    datipassobilancionivalori.Valore02 = datiattivobilancionivalori.Valore05;

                    datipassobilancionivalori = LeggiValoriNI(dati, 2);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 2);
                    datipassobilancionivalori.Valore02 = datiattivobilancionivalori.Valore05;

                    datipassobilancionivalori = LeggiValoriNI(dati, 3);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 3);
                    datipassobilancionivalori.Valore02 = datiattivobilancionivalori.Valore05;

                    datipassobilancionivalori = LeggiValoriNI(dati, 4);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 4);
                    datipassobilancionivalori.Valore02 = datiattivobilancionivalori.Valore05;

                    datipassobilancionivalori = LeggiValoriNI(dati, 5);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 5);
                    datipassobilancionivalori.Valore02 = datiattivobilancionivalori.Valore05;

                    datipassobilancionivalori = LeggiValoriNI(dati, 6);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 6);
                    datipassobilancionivalori.Valore02 = datiattivobilancionivalori.Valore05;
                }

                // Here table 21 supplies its column 06 to column 03 of table 30, for rows 1 to 3.
                datipassobilancioni = LeggiProspetto(21);
                if (datipassobilancioni != null)
                {
                    datipassobilancionivalori = LeggiValoriNI(dati, 1);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 1);
                    datipassobilancionivalori.Valore03 = datiattivobilancionivalori.Valore06;

                    datipassobilancionivalori = LeggiValoriNI(dati, 2);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 2);
                    datipassobilancionivalori.Valore03 = datiattivobilancionivalori.Valore06;

                    datipassobilancionivalori = LeggiValoriNI(dati, 3);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 3);
                    datipassobilancionivalori.Valore03 = datiattivobilancionivalori.Valore06;

                }

                // Table 22 supplies six rows from its column 08 into column 04, matching the six
                // rows taken from table 5.
                datipassobilancioni = LeggiProspetto(22);
                if (datipassobilancioni != null)
                {
                    datipassobilancionivalori = LeggiValoriNI(dati, 1);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 1);
                    datipassobilancionivalori.Valore04 = datiattivobilancionivalori.Valore08;

                    datipassobilancionivalori = LeggiValoriNI(dati, 2);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 2);
                    datipassobilancionivalori.Valore04 = datiattivobilancionivalori.Valore08;

                    datipassobilancionivalori = LeggiValoriNI(dati, 3);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 3);
                    datipassobilancionivalori.Valore04 = datiattivobilancionivalori.Valore08;

                    datipassobilancionivalori = LeggiValoriNI(dati, 4);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 4);
                    datipassobilancionivalori.Valore04 = datiattivobilancionivalori.Valore08;

                    datipassobilancionivalori = LeggiValoriNI(dati, 5);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 5);
                    datipassobilancionivalori.Valore04 = datiattivobilancionivalori.Valore08;

                    datipassobilancionivalori = LeggiValoriNI(dati, 6);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 6);
                    datipassobilancionivalori.Valore04 = datiattivobilancionivalori.Valore08;
                }

                // Table 21 is read again so that bridator column 07 goes into column 05. The earlier
                // block used bridator column 06.
                datipassobilancioni = LeggiProspetto(21);
                if (datipassobilancioni != null)
                {
                    datipassobilancionivalori = LeggiValoriNI(dati, 1);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 1);
                    datipassobilancionivalori.Valore05 = datiattivobilancionivalori.Valore07;

                    datipassobilancionivalori = LeggiValoriNI(dati, 2);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 2);
                    datipassobilancionivalori.Valore05 = datiattivobilancionivalori.Valore07;

                    datipassobilancionivalori = LeggiValoriNI(dati, 3);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 3);
                    datipassobilancionivalori.Valore05 = datiattivobilancionivalori.Valore07;
                }

                // Tables 28 and 29 both give their column 04, to columns 06 and 07 of table 30
                // respectively, for rows 1 to 3 only.
                datipassobilancioni = LeggiProspetto(28);
                if (datipassobilancioni != null)
                {
                    datipassobilancionivalori = LeggiValoriNI(dati, 1);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 1);
                    datipassobilancionivalori.Valore06 = datiattivobilancionivalori.Valore04;

                    datipassobilancionivalori = LeggiValoriNI(dati, 2);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 2);
                    datipassobilancionivalori.Valore06 = datiattivobilancionivalori.Valore04;

                    datipassobilancionivalori = LeggiValoriNI(dati, 3);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 3);
                    datipassobilancionivalori.Valore06 = datiattivobilancionivalori.Valore04;
                }

                datipassobilancioni = LeggiProspetto(29);
                if (datipassobilancioni != null)
                {
                    // Column 07 is the last one filled. A row of table 30 beyond those listed for
                    // a source keeps whatever that column held before.
                    datipassobilancionivalori = LeggiValoriNI(dati, 1);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 1);
                    datipassobilancionivalori.Valore07 = datiattivobilancionivalori.Valore04;

                    datipassobilancionivalori = LeggiValoriNI(dati, 2);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 2);
                    datipassobilancionivalori.Valore07 = datiattivobilancionivalori.Valore04;

                    datipassobilancionivalori = LeggiValoriNI(dati, 3);
                    datiattivobilancionivalori = LeggiValoriNI(datipassobilancioni, 3);
                    datipassobilancionivalori.Valore07 = datiattivobilancionivalori.Valore04;
                }
            }
        }

        /// <summary>
        /// Fills the assets table 33. Each PPA* group totals bridator linked accounts: the opening
        /// balance (Apertura), the movement (Saldo minus Apertura) and the closing balance (Saldo).
        /// These totals are written, negated and rounded to whole units, into that group's column.
        /// </summary>
        private void CalcoloProspetto033()
        {
            // -- ATTIVO -- //

            Ceebilancioni? dati = LeggiProspetto(33);
            // When table 33 is missing, no group code is looked up and SaldiConti is not read.
            if (dati != null)
            {
                // datibilancionivalori holds whichever row of table 33 is being written at the
                // moment. dativalori holds the account list for the current group code.
                Ceebilancionivalori datibilancionivalori = new Ceebilancionivalori();
                Ceebilanciovalori dativalori = new Ceebilanciovalori();

                // All groups share the three running totals. Each group resets them before
                // summing, so one group's sums never carry into the next.
                decimal ApeTot = 0;
                decimal SalTot = 0;
                decimal Tot = 0;

                // Each group below follows the same pattern. It fills bridator own column, 01 to 07, in
                // rows 1 (opening), 4 or 5 (movement) and 8 (closing), and it is skipped entirely
                // when it has no linked accounts.
                dativalori = LeggiValoreCEE("PPAI");
                // The && short-circuit means Count() runs only when ListaConti is not null. An
                // empty list skips the group in the same way as a null one.
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    ApeTot = 0;
                    SalTot = 0;
                    Tot = 0;
                    foreach (var item in dativalori.ListaConti)
                    {
                        // First throws InvalidOperationException when SaldiConti has no entry
                        // whose IdConto and TipoConto both match this account. That ends the whole
                        // method, with the groups before it already written.
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        // For each account the movement is Saldo minus Apertura, so ApeTot plus
                        // SalTot always equals Tot. For example, Apertura -200 and Saldo -350 add
                        // -200, -150 and -350 to the three totals.
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    // Each figure is negated before rounding. An ApeTot of -1234.6 is passed to
                    // Arrotonda as 1234.6 with 0 digits, and the result is cast to int.
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);
                    // In each of the three rows it writes, column 08 gets the same figure as the
                    // group's own column.
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);

                    // The movement goes into row 4 only when it is greater than the opening total,
                    // and into row 5 otherwise, equal sums included. The test uses the raw sums
                    // before negation. With ApeTot -100 and SalTot -30, -30 > -100 picks row 4,
                    // which gets 30. With ApeTot 100 and SalTot 40, row 5 gets -40.
                    if (SalTot > ApeTot)
                        datibilancionivalori = LeggiValoriNI(dati, 4);
                    else
                        datibilancionivalori = LeggiValoriNI(dati, 5);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);

                    // Row 8 takes the closing total, negated like the figures in rows 1 and 4 or
                    // 5.
                    datibilancionivalori = LeggiValoriNI(dati, 8);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                }

                // Same steps as the PPAI group, writing column 02 and column 08.
                dativalori = LeggiValoreCEE("PPAIII");
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    ApeTot = 0;
                    SalTot = 0;
                    Tot = 0;
                    foreach (var item in dativalori.ListaConti)
                    {
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore02 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);

                    if (SalTot > ApeTot)
                        datibilancionivalori = LeggiValoriNI(dati, 4);
                    else
                        datibilancionivalori = LeggiValoriNI(dati, 5);
                    datibilancionivalori.Valore02 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);

                    datibilancionivalori = LeggiValoriNI(dati, 8);
                    datibilancionivalori.Valore02 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                }

                // Same steps again, with the group's figures in column 03.
                dativalori = LeggiValoreCEE("PPAIV");
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    ApeTot = 0;
                    SalTot = 0;
                    Tot = 0;
                    foreach (var item in dativalori.ListaConti)
                    {
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore03 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);

                    if (SalTot > ApeTot)
                        datibilancionivalori = LeggiValoriNI(dati, 4);
                    else
                        datibilancionivalori = LeggiValoriNI(dati, 5);
                    datibilancionivalori.Valore03 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);

                    datibilancionivalori = LeggiValoriNI(dati, 8);
                    datibilancionivalori.Valore03 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                }

                // Same steps, with the group's figures in column 04.
                dativalori = LeggiValoreCEE("PPAV");
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    ApeTot = 0;
                    SalTot = 0;
                    Tot = 0;
                    foreach (var item in dativalori.ListaConti)
                    {
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);

                    if (SalTot > ApeTot)
                        datibilancionivalori = LeggiValoriNI(dati, 4);
                    else
                        datibilancionivalori = LeggiValoriNI(dati, 5);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);

                    datibilancionivalori = LeggiValoriNI(dati, 8);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                }

                // Same steps, with the group's figures in column 05.
                dativalori = LeggiValoreCEE("PPAVIIa");
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    ApeTot = 0;
                    SalTot = 0;
                    Tot = 0;
                    foreach (var item in dativalori.ListaConti)
                    {
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore05 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);

                    if (SalTot > ApeTot)
                        datibilancionivalori = LeggiValoriNI(dati, 4);
                    else
                        datibilancionivalori = LeggiValoriNI(dati, 5);
                    datibilancionivalori.Valore05 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);

                    datibilancionivalori = LeggiValoriNI(dati, 8);
                    datibilancionivalori.Valore05 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                }

                // Same steps, with the group's figures in column 06.
                dativalori = LeggiValoreCEE("PPAVIII");
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    ApeTot = 0;
                    SalTot = 0;
                    Tot = 0;
                    foreach (var item in dativalori.ListaConti)
                    {
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore06 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);

                    if (SalTot > ApeTot)
                        datibilancionivalori = LeggiValoriNI(dati, 4);
                    else
                        datibilancionivalori = LeggiValoriNI(dati, 5);
                    datibilancionivalori.Valore06 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);

                    datibilancionivalori = LeggiValoriNI(dati, 8);
                    datibilancionivalori.Valore06 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                }

                // Column 07 is filled by this group, the last of the seven codes read for table
                // 33.
                dativalori = LeggiValoreCEE("PPAIX");
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    ApeTot = 0;
                    SalTot = 0;
                    Tot = 0;
                    foreach (var item in dativalori.ListaConti)
                    {
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore07 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);

                    if (SalTot > ApeTot)
                        datibilancionivalori = LeggiValoriNI(dati, 4);
                    else
                        datibilancionivalori = LeggiValoriNI(dati, 5);
                    datibilancionivalori.Valore07 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);

                    datibilancionivalori = LeggiValoriNI(dati, 8);
                    datibilancionivalori.Valore07 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                    datibilancionivalori.Valore08 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
                }

            }
        }

        /// <summary>
        /// Fills column 01 of table 35 from the accounts of code PPB: the opening total goes to row
        /// 1, the movement to row 3 and the closing total to row 6. Unlike table 33, the totals are
        /// not negated, so the sign they have in SaldiConti stays after Arrotonda. When PPB has no
        /// linked accounts, nothing is written.
        /// </summary>
        private void CalcoloProspetto035()
        {
            // -- PASSIVO -- //

            Ceebilancioni? dati = LeggiProspetto(35);
            if (dati != null)
            {
                Ceebilancionivalori datibilancionivalori = new Ceebilancionivalori();
                Ceebilanciovalori dativalori = new Ceebilanciovalori();

                decimal ApeTot = 0;
                decimal SalTot = 0;
                decimal Tot = 0;

                // A) Patrimonio netto 
                dativalori = LeggiValoreCEE("PPB");
                // Only this one code is summed. The totals start at zero and are not reset,
                // because no other group follows.
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    foreach (var item in dativalori.ListaConti)
                    {
                        // As in table 33, a listed account with no matching SaldiConti entry makes
                        // First throw.
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    // For example, accounts whose Apertura values total 1000 and whose Saldo
                    // values total 1250 give 1000, 250 and 1250 in rows 1, 3 and 6. The other rows
                    // of table 35 are not touched here.
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot, 0);
                    datibilancionivalori = LeggiValoriNI(dati, 3);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot, 0);
                    datibilancionivalori = LeggiValoriNI(dati, 6);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot, 0);
                }
            }
        }

        /// <summary>
        /// Reads the same PPB accounts as CalcoloProspetto035 and builds the same three totals
        /// without negation, but writes each one into both column 01 and column 04 of table 36, in
        /// rows 1, 3 and 6. The two methods sum SaldiConti separately, so their figures agree only
        /// while SaldiConti stays the same between the two calls.
        /// </summary>
        private void CalcoloProspetto036()
        {
            // -- PASSIVO -- //
            // A) Patrimonio netto → capitale sociale → totale anno corrente → colonna 1
            // A) Patrimonio netto → capitale sociale → totale anno corrente → colonna 4

            Ceebilancioni? dati = LeggiProspetto(36);
            if (dati != null)
            {
                Ceebilancionivalori datibilancionivalori = new Ceebilancionivalori();
                Ceebilanciovalori dativalori = new Ceebilanciovalori();

                decimal ApeTot = 0;
                decimal SalTot = 0;
                decimal Tot = 0;

                // A) Patrimonio netto 
                dativalori = LeggiValoreCEE("PPB");
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    foreach (var item in dativalori.ListaConti)
                    {
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    // Each of the three rows gets the same rounded figure in columns 01 and 04.
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot, 0);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot, 0);
                    datibilancionivalori = LeggiValoriNI(dati, 3);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot, 0);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot, 0);
                    datibilancionivalori = LeggiValoriNI(dati, 6);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot, 0);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot, 0);
                }
            }

        }

        /// <summary>
        /// Fills column 01 of table 37 from the accounts of code PPC, negating each total as table
        /// 33 does. Rows 1, 3 and 6 receive the opening, movement and closing totals.
        /// </summary>
        private void CalcoloProspetto037()
        {
            // -- PASSIVO -- //
            // A) Patrimonio netto → perdite portate a nuovo → saldo iniziale + totale movimenti → int colonna 1

            Ceebilancioni? dati = LeggiProspetto(37);
            if (dati != null)
            {
                Ceebilancionivalori datibilancionivalori = new Ceebilancionivalori();
                Ceebilanciovalori dativalori = new Ceebilanciovalori();

                decimal ApeTot = 0;
                decimal SalTot = 0;
                decimal Tot = 0;

                dativalori = LeggiValoreCEE("PPC");
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    foreach (var item in dativalori.ListaConti)
                    {
                        // A PPC account with no SaldiConti entry matching both id and type makes
                        // First throw before any row of table 37 is written.
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                }
                // These writes sit outside the account check. With no PPC accounts, rows 1, 3 and
                // 6 still get written with Arrotonda of the zero totals, cast to int.
                datibilancionivalori = LeggiValoriNI(dati, 1);
                datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot * -1, 0);
                datibilancionivalori = LeggiValoriNI(dati, 3);
                datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot * -1, 0);
                datibilancionivalori = LeggiValoriNI(dati, 6);
                datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot * -1, 0);
            }

        }

        /// <summary>
        /// Fills table 46 from the accounts of code PPE without negation, writing each figure into
        /// both column 01 and column 04. Its rows differ from tables 35 to 37: the opening total
        /// goes to row 1, the movement to row 2 and the closing total to row 3.
        /// </summary>
        private void CalcoloProspetto046()
        {
            // -- PASSIVO -- //

            Ceebilancioni? dati = LeggiProspetto(46);
            if (dati != null)
            {
                Ceebilancionivalori datibilancionivalori = new Ceebilancionivalori();
                Ceebilanciovalori dativalori = new Ceebilanciovalori();

                decimal ApeTot = 0;
                decimal SalTot = 0;
                decimal Tot = 0;

                // D) Debiti
                dativalori = LeggiValoreCEE("PPE");
                // With no PPE accounts the check fails and table 46 is left as it was.
                if (dativalori.ListaConti != null && dativalori.ListaConti.Count() > 0)
                {
                    foreach (var item in dativalori.ListaConti)
                    {
                        SaldiContabili s = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        ApeTot += s.Apertura;
                        SalTot += (s.Saldo - s.Apertura);
                        Tot += s.Saldo;
                    }
                    // For example, one account with Apertura 500.4 and Saldo 800 gives Arrotonda
                    // of 500.4, 299.6 and 800 with 0 digits, each cast to int, in rows 1, 2 and 3
                    // of both columns.
                    datibilancionivalori = LeggiValoriNI(dati, 1);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot, 0);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(ApeTot, 0);

                    datibilancionivalori = LeggiValoriNI(dati, 2);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot, 0);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(SalTot, 0);

                    datibilancionivalori = LeggiValoriNI(dati, 3);
                    datibilancionivalori.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot, 0);
                    datibilancionivalori.Valore04 = (int)Libreria.FunzioniNumeriche.Arrotonda(Tot, 0);
                }
            }
        }
    }
}
