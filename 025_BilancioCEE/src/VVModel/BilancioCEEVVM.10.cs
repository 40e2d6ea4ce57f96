/*
 * Fills fixed rows of several numbered balance-sheet asset tables from account balances. Each
 * method loads its table with LeggiProspetto and does nothing if that returns null. For one or
 * more item codes it takes the linked account list from LeggiValoreCEE and finds each account's
 * balance in the shared SaldiConti collection. It sums the opening balance, the change over the
 * year and the closing balance. It then writes these as rounded integers into rows obtained from
 * LeggiValoriNI. SaldiConti must already hold an entry for every linked account before any of
 * these methods runs.
 */
using BilancioCEE.Model;
using Controlli;
using GestioneAnagrafica.VVModel;
using Libreria;
using Main;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using Microsoft.EntityFrameworkCore.Storage;
using Microsoft.Win32;
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Interop;
using System.Windows.Threading;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        //Bilancio.02 - Stato Patrimoniale Attivo
        private void CalcoloProspetto002()
        {
            // LeggiProspetto looks up table 2 by number. A null result ends the method with
            // nothing written, so a table that is not found is skipped without any error.
            Ceebilancioni? CeeBilancioni = LeggiProspetto(2);
            if (CeeBilancioni != null)
            {
                Ceebilancionivalori CeeBilancioniValori;
                Ceebilanciovalori CeeBilanciovalori = new();

                // The three running totals hold, across all accounts linked to the current item,
                // the summed opening balance, the change over the year and the closing balance.
                // Before rounding, opening plus increase therefore equals closing.
                decimal valoreprecedente = 0;
                decimal valoreincremento = 0;
                decimal valoreresiduo = 0;

                //A)
                CeeBilanciovalori = LeggiValoreCEE("APBIa");
                // A missing or empty account list skips the item completely, so bridator rows keep
                // whatever they already hold.
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    // Each entry of ListaConti adds its balance once, so an account listed twice
                    // is counted twice in all three totals.
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        // First throws InvalidOperationException when no balance has both the
                        // sub-account id and the type of the linked account. For example, an
                        // opening of 1,000 and a balance of 1,500 add 1,000, 500 and 1,500 to the
                        // three totals.
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    //Bilancio.02.01 - A) costi di impianto e di ampliamento
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 1, false);
                    // The guard looks only at the first column of row 1. When that cell already
                    // holds a non-zero number, rows 1, 6 and 14 all keep their stored values. A
                    // zero is treated like an empty cell and is recalculated.
                    if (CeeBilancioniValori.Valore01.IsNullOrZero())
                    {
                        // Each total is rounded to whole units on bridator own, so the rounded opening
                        // plus the rounded increase can differ from the rounded closing by 1. For
                        // example, 10.4 + 20.4 = 30.8 gives 10 + 20 against 31. Converting a
                        // decimal outside the int range to int throws.
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        // The second column written in table 2 is Valore08, which gets the same
                        // rounded number as Valore01.
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        //Bilancio.02.06 - Incrementi
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 6, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        //Bilancio.02.14 - Valore di fine esercizio
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 14, false);
                        // Row 14 receives the closing balance, 1,500 in the example, in both
                        // columns.
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    }
                }

                // The second item follows the same steps, and its totals go to rows 3, 10 and 16.
                CeeBilanciovalori = LeggiValoreCEE("APBIb");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    // The totals still hold the first item's sums at this point. Without this
                    // reset, the second item's rows would also include the first item's accounts.
                    valoreprecedente = 0;
                    valoreincremento = 0;
                    valoreresiduo = 0;
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    //Bilancio.02.03 - B) costi di sviluppo
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 3, false);
                    // As with row 1, a non-zero first column in row 3 leaves rows 3, 10 and 16
                    // unchanged.
                    if (CeeBilancioniValori.Valore01.IsNullOrZero())
                    {
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        //Bilancio.02.10 - Incrementi
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 10, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        //Bilancio.02.16 - Valore di fine esercizio
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 16, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    }
                }

                // The third item uses the same reset, guard and rounding. Its figures go to rows
                // 4, 11 and 17.
                CeeBilanciovalori = LeggiValoreCEE("APBIc");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    valoreprecedente = 0;
                    valoreincremento = 0;
                    valoreresiduo = 0;
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    //Bilancio.02.04 - C) diritti di brevetto industriale e diritti di utilizzazione delle opere dell'ingegno - Prospetto
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 4, false);
                    // Only row 4 is checked here. Rows 11 and 17 are written or skipped together
                    // with it.
                    if (CeeBilancioniValori.Valore01.IsNullOrZero())
                    {
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        //Bilancio.02.11 - Incrementi
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 11, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        //Bilancio.02.17 - Valore di fine esercizio
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 17, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                        CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    }
                }
            }
        }

        //Bilancio.03 - Stato Patrimoniale Attivo - immobilizzazioni immateriali
        private void CalcoloProspetto003()
        {
            // Table 3 repeats the steps of table 2 with the same row triples, 1/6/14, 3/10/16 and
            // 4/11/17. It fills Valore06 as its second column instead of Valore08.
            Ceebilancioni? CeeBilancioni = LeggiProspetto(3);
            if (CeeBilancioni != null)
            {
                Ceebilancionivalori CeeBilancioniValori;
                Ceebilanciovalori CeeBilanciovalori = new();

                decimal valoreprecedente = 0;
                decimal valoreincremento = 0;
                decimal valoreresiduo = 0;

                //I)
                CeeBilanciovalori = LeggiValoreCEE("APBIIa");
                // An empty or missing list for APBIIa leaves rows 1, 6 and 14 of table 3 as they
                // are, whatever their values.
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    valoreprecedente = 0;
                    valoreincremento = 0;
                    valoreresiduo = 0;
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    //Bilancio.03.01 - I) Immobilizzazioni immateriali Valore di inizio 
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 1, false);
                    // A non-zero value already in row 1 blocks the writes to rows 1, 6 and 14,
                    // while the other two items are still checked on their own.
                    if (CeeBilancioniValori.Valore01.IsNullOrZero())
                    {
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        // Valore06 gets the same rounded opening as Valore01.
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        //Bilancio.03.06 - Incrementi
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 6, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        //Bilancio.03.14 - Valore di fine esercizio
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 14, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    }
                }
                // The second item of table 3 maps to rows 3, 10 and 16.
                CeeBilanciovalori = LeggiValoreCEE("APBIIb");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    valoreprecedente = 0;
                    valoreincremento = 0;
                    valoreresiduo = 0;
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    //Bilancio.03.03 - II) costi di sviluppo Valore di inizio
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 3, false);
                    // The guard is on row 3's first column only.
                    if (CeeBilancioniValori.Valore01.IsNullOrZero())
                    {
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        //Bilancio.03.10 - Incrementi
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 10, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        //Bilancio.03.16 - Valore di fine esercizio
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 16, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    }
                }
                // The third item of table 3 maps to rows 4, 11 and 17.
                CeeBilanciovalori = LeggiValoreCEE("APBIIc");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    valoreprecedente = 0;
                    valoreincremento = 0;
                    valoreresiduo = 0;
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    //Bilancio.03.04 - C) Diritti di brevetto industriale e diritti di utilizzazione delle opere dell'ingegno Valore di inizio
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 4, false);
                    // When row 4 already has a non-zero first column, rows 4, 11 and 17 are left
                    // as stored.
                    if (CeeBilancioniValori.Valore01.IsNullOrZero())
                    {
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                        //Bilancio.03.11 - Incrementi
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 11, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                        //Bilancio.03.17 - Valore di fine esercizio
                        CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 17, false);
                        CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                        CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    }
                }
            }
        }

        //Bilancio.021 - Stato Patrimoniale Attivo - immobilizzazioni materiali - I terreni e fabbricati
        private void CalcoloProspetto021()
        {
            // Unlike tables 2 and 3, this table has no null-or-zero guard. When the item has
            // accounts, rows 1, 2 and 3 are overwritten on every call.
            Ceebilancioni? CeeBilancioni = LeggiProspetto(21);
            if (CeeBilancioni != null)
            {
                Ceebilancionivalori CeeBilancioniValori;
                Ceebilanciovalori CeeBilanciovalori = new();

                decimal valoreprecedente = 0;
                decimal valoreincremento = 0;
                decimal valoreresiduo = 0;

                // A single item feeds this table, so the totals start from their declared zero and
                // need no reset.
                CeeBilanciovalori = LeggiValoreCEE("APCI");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    // Row 1 gets the opening, row 2 the increase and row 3 the closing, each
                    // written to Valore01 and Valore06.
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 1, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                    CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);

                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 2, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                    CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);

                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 3, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    CeeBilancioniValori.Valore06 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                }
            }
        }

        //Bilancio.022 - Stato Patrimoniale Attivo - immobilizzazioni materiali - impianti e macchinari
        private void CalcoloProspetto022()
        {
            // Table 22 combines two items into one set of figures.
            Ceebilancioni? CeeBilancioni = LeggiProspetto(22);
            if (CeeBilancioni != null)
            {
                Ceebilancionivalori CeeBilancioniValori;
                Ceebilanciovalori CeeBilanciovalori = new();

                decimal valoreprecedente = 0;
                decimal valoreincremento = 0;
                decimal valoreresiduo = 0;

                // APCIIa and APCIIb add into the same totals with no reset between them. For
                // example, openings of 400 and 600 give 1,000 in row 1.
                CeeBilanciovalori = LeggiValoreCEE("APCIIa");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                }
                // If only one of the two items has accounts, the table shows that item's figures
                // alone.
                CeeBilanciovalori = LeggiValoreCEE("APCIIb");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                }
                // These writes sit outside both list checks. As long as table 22 exists, rows 1 to
                // 3 are overwritten on every call, and they receive 0 when neither item has
                // accounts.
                CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 1, false);
                CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                // Valore08 mirrors Valore01 here, as in table 2.
                CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);

                CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 2, false);
                CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);

                CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 3, false);
                CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                CeeBilancioniValori.Valore08 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);

            }
        }

        //Bilancio.027 - Stato Patrimoniale Attivo - immobilizzazioni materiali - immobilizzazioni in corso e acconti
        private void CalcoloProspetto027()
        {
            // Table 27 is filled from the single item APCIII, and its second column is Valore07.
            Ceebilancioni? CeeBilancioni = LeggiProspetto(27);
            if (CeeBilancioni != null)
            {
                Ceebilancionivalori CeeBilancioniValori;
                Ceebilanciovalori CeeBilanciovalori = new();

                decimal valoreprecedente = 0;
                decimal valoreincremento = 0;
                decimal valoreresiduo = 0;

                CeeBilanciovalori = LeggiValoreCEE("APCIII");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        // A linked account with no matching entry in SaldiConti makes First throw,
                        // and the table rows are then not written.
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    // Rows 1 to 3 are overwritten whenever APCIII has accounts. Values already
                    // present are not checked.
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 1, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                    CeeBilancioniValori.Valore07 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);

                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 2, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                    CeeBilancioniValori.Valore07 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);

                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 3, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    CeeBilancioniValori.Valore07 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                }
            }
        }

        //Bilancio.028 - Stato Patrimoniale Attivo immobilizzazioni materiali - altri beni
        private void CalcoloProspetto028()
        {
            // Table 28 is filled from APCIV and writes Valore04 as its second column.
            Ceebilancioni? CeeBilancioni = LeggiProspetto(28);
            if (CeeBilancioni != null)
            {
                Ceebilancionivalori CeeBilancioniValori;
                Ceebilanciovalori CeeBilanciovalori = new();

                decimal valoreprecedente = 0;
                decimal valoreincremento = 0;
                decimal valoreresiduo = 0;

                CeeBilanciovalori = LeggiValoreCEE("APCIV");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        // The same lookup by sub-account id and type is used. Only the way the
                        // balance is split differs in this table.
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        // Only a positive opening counts as opening value. An account with a zero
                        // or negative opening puts bridator whole balance into the increase. For
                        // example, an opening of -200 and a balance of 300 add 300 to the
                        // increase, 300 to the closing value and nothing to the opening. Opening
                        // plus increase still equals closing.
                        if (v.Apertura > 0)
                        {
                            valoreprecedente += v.Apertura;
                            valoreincremento += v.Saldo - v.Apertura;
                            valoreresiduo += v.Saldo;
                        }
                        else
                        {
                            valoreincremento += v.Saldo;
                            valoreresiduo += v.Saldo;
                        }
                    }

                    // Because of the split above, row 1 sums only positive openings, while row 3
                    // is still the sum of every balance. For example, accounts opening at 500 and
                    // at -200 give 500 in row 1.
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 1, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                    // Valore04 gets the same rounded number as Valore01.
                    CeeBilancioniValori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);

                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 2, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                    CeeBilancioniValori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);

                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 3, false);
                    CeeBilancioniValori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    CeeBilancioniValori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                }
            }
        }

        //Bilancio.029 - Stato Patrimoniale Attivo - immobilizzazioni materiali - altri beni
        private void CalcoloProspetto029()
        {
            // Table 29 is filled from the single item APD.
            Ceebilancioni? CeeBilancioni = LeggiProspetto(29);
            if (CeeBilancioni != null)
            {
                Ceebilancionivalori CeeBilancioniValori;
                Ceebilanciovalori CeeBilanciovalori = new();

                decimal valoreprecedente = 0;
                decimal valoreincremento = 0;
                decimal valoreresiduo = 0;

                CeeBilanciovalori = LeggiValoreCEE("APD");
                if (CeeBilanciovalori.ListaConti != null && CeeBilanciovalori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti item in CeeBilanciovalori.ListaConti)
                    {
                        // As in the other tables, First throws if APD lists an account with no
                        // balance of the same id and type.
                        LibreriaContabilita.Model.SaldiContabili v = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
                        valoreprecedente += v.Apertura;
                        valoreincremento += v.Saldo - v.Apertura;
                        valoreresiduo += v.Saldo;
                    }
                    // This table writes bridator figures into the second and fourth columns. The first
                    // column is never set here. Rows 1 to 3 are overwritten on every run when the
                    // item has accounts.
                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 1, false);
                    CeeBilancioniValori.Valore02 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);
                    CeeBilancioniValori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valoreprecedente, 0);

                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 2, false);
                    // Row 2 takes the year's change. For example, an opening of 800 and a balance
                    // of 650 give -150 here.
                    CeeBilancioniValori.Valore02 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);
                    CeeBilancioniValori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valoreincremento, 0);

                    CeeBilancioniValori = LeggiValoriNI(CeeBilancioni, 3, false);
                    // Row 3 holds the closing balance in both columns written here, so before
                    // rounding it equals row 1 plus row 2.
                    CeeBilancioniValori.Valore02 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                    CeeBilancioniValori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valoreresiduo, 0);
                }
            }
        }
    }
}
