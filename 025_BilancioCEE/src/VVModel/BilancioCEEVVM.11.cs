/*
 * Fills the numeric rows of several explanatory-note schedules of the current balance sheet from
 * balance-sheet item totals and per-account balances. Each method gets its schedule by number with
 * LeggiProspetto, reads item totals by code with LeggiValoreCEE, and writes into the row objects
 * that LeggiValoriNI returns for a row number. Results are delivered by changing those row
 * objects, not through return values. Schedules 56 and 75 are created and attached to
 * BilancioCorrente when missing, while the other methods do nothing if their schedule is absent.
 * Schedules 81, 84, 87 and 88 rebuild opening, movement and closing figures by summing matching
 * SaldiConti entries account by account.
 */
namespace BilancioCEE.VVModel
{
    using System.ComponentModel;
    using BilancioCEE.Model;
    using Microsoft.EntityFrameworkCore;
    using System.Collections.ObjectModel;
    using Libreria;
    using LibreriaContabilita.Model;
    using System.Linq;
    using System;

    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        #region CALCOLO PROSPETTINI NOTA INTEGRATIVA

        /// <summary>
        /// Calcolo prospetto 51
        /// </summary>
        private void CalcoloProspetto051()
        {
            // When the current balance has no schedule 51, nothing is written. Otherwise row 1
            // receives the current amount of item EC17.
            Ceebilancioni? f = LeggiProspetto(51);
            if (f != null)
            {
                Ceebilancionivalori materiale;
                Ceebilanciovalori materialeCEE = new();
                materialeCEE = LeggiValoreCEE("EC17");
                materiale = LeggiValoriNI(f, 1);
                // The same current amount is stored in both Valore03 and Valore04, and
                // ImportoPrecedente is not used here.
                materiale.Valore03 = materialeCEE.Importo;
                materiale.Valore04 = materialeCEE.Importo;
            }
        }

        /// <summary>
        /// Calcolo prospetto 52
        /// </summary>
        private void CalcoloProspetto052()
        {
            // Rows 4, 5 and 6 are filled from item EF22. Row 4 gets its current amount, row 5 its
            // previous amount, and row 6 the difference of the two.
            Ceebilancioni? f = LeggiProspetto(52);
            if (f != null)
            {
                Ceebilancionivalori lordoQuote;
                Ceebilancionivalori fondoQuote;
                Ceebilancionivalori netto;
                Ceebilanciovalori quoteCEE = new();
                quoteCEE = LeggiValoreCEE("EF22");
                lordoQuote = LeggiValoriNI(f, 4);
                lordoQuote.Valore01 = quoteCEE.Importo;
                // Both operands are captured right after row 4 is assigned, so row 6 is computed
                // from exactly the values written to rows 4 and 5 without fetching them again.
                int? lordoValore = lordoQuote.Valore01;
                int? fondoValore = quoteCEE.ImportoPrecedente;
                fondoQuote = LeggiValoriNI(f, 5);
                fondoQuote.Valore01 = fondoValore;
                netto = LeggiValoriNI(f, 6);
                // For example, an Importo of 1000 and an ImportoPrecedente of 300 put 1000 in row
                // 4, 300 in row 5 and SottraiValore(1000, 300) in row 6.
                netto.Valore01 = FunzioniNumeriche.SottraiValore(lordoValore, fondoValore);
            }
        }

        /// <summary>
        /// Calcolo prospetto 56
        /// </summary>
        private void CalcoloProspetto056()
        {
            Ceebilancionivalori saldoIniziale;
            Ceebilancioni? f = LeggiProspetto(56);
            // When the balance has no schedule 56 yet, a new record is built from the catalogue
            // entry numbered 56. First throws InvalidOperationException if ListaProspettiNI has no
            // such entry.
            if (f == null)
            {
                Prospettini prospetto = ListaProspettiNI.First(x => x.NumeroProspetto == 56);
                f = new()
                {
                    IdCeeBilancio = BilancioCorrente.Id,
                    IdProspetto = prospetto.Id,
                };
                // The new record is attached to BilancioCorrente before its value list is set.
                // ListaValori is initialised on the next line so that the Count below has a list
                // to read.
                BilancioCorrente.ListaProspettiNI.Add(f);
                f.ListaValori = new ObservableCollection<Ceebilancionivalori>();
            }
            saldoIniziale = new();
            // Exactly one existing row is reused. With zero rows, or with more than one, a fresh
            // row with Ordine 1 is appended instead, so a schedule that already holds several rows
            // gains another one on each call.
            if (f.ListaValori.Count() == 1)
                saldoIniziale = f.ListaValori.First();
            else
            {
                saldoIniziale.Ordine = 1;
                f.ListaValori.Add(saldoIniziale);
            }
            // Valore03 is overwritten with a fixed 1. Valore06 is instead passed its current
            // content to AggiungiValore, so unlike Valore03 its result depends on what the row
            // already held from earlier runs.
            saldoIniziale.Valore03 = 1;
            saldoIniziale.Valore06 = FunzioniNumeriche.AggiungiValore(saldoIniziale.Valore06, 1);
        }

        /// <summary>
        /// Calcolo prospetto 62
        /// </summary>
        public void CalcoloProspetto062()
        {
            // Rows 1 to 15 receive the current amount in Valore01 and the previous amount in
            // Valore02. Most rows mirror a single item, while rows 7, 9 and 14 combine several
            // items.
            Ceebilancioni? f = LeggiProspetto(62);
            if (f != null)
            {
                Ceebilancionivalori valori;
                Ceebilanciovalori ceeValori = new();
                // Rows 1 to 5 take APA, APB, APC, APD and the overall AP total, in that order.
                ceeValori = LeggiValoreCEE("APA");
                valori = LeggiValoriNI(f, 1);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("APB");
                valori = LeggiValoriNI(f, 2);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("APC");
                valori = LeggiValoriNI(f, 3);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("APD");
                valori = LeggiValoriNI(f, 4);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("AP");
                valori = LeggiValoriNI(f, 5);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("PPAI");
                valori = LeggiValoriNI(f, 6);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("PPAII");
                valori = LeggiValoriNI(f, 7);
                // Row 7 is cleared before the additions because each following block fetches row 7
                // again and adds onto whatever the previous block left there. Without this reset,
                // a second run would add onto the previous run's total.
                valori.Valore01 = null;
                valori.Valore02 = null;
                valori.Valore01 = FunzioniNumeriche.AggiungiValore(valori.Valore01, ceeValori.Importo);
                valori.Valore02 = FunzioniNumeriche.AggiungiValore(valori.Valore02, ceeValori.ImportoPrecedente);

                ceeValori = LeggiValoreCEE("PPAIII");
                // This and the next blocks each add one more item (PPAIII through PPAVII) onto the
                // running row 7 total. The result relies on every call to LeggiValoriNI(f, 7)
                // handing back the row that holds the partial sum.
                valori = LeggiValoriNI(f, 7);
                valori.Valore01 = FunzioniNumeriche.AggiungiValore(valori.Valore01, ceeValori.Importo);
                valori.Valore02 = FunzioniNumeriche.AggiungiValore(valori.Valore02, ceeValori.ImportoPrecedente);

                ceeValori = LeggiValoreCEE("PPAIV");
                valori = LeggiValoriNI(f, 7);
                valori.Valore01 = FunzioniNumeriche.AggiungiValore(valori.Valore01, ceeValori.Importo);
                valori.Valore02 = FunzioniNumeriche.AggiungiValore(valori.Valore02, ceeValori.ImportoPrecedente);

                ceeValori = LeggiValoreCEE("PPAV");
                valori = LeggiValoriNI(f, 7);
                valori.Valore01 = FunzioniNumeriche.AggiungiValore(valori.Valore01, ceeValori.Importo);
                valori.Valore02 = FunzioniNumeriche.AggiungiValore(valori.Valore02, ceeValori.ImportoPrecedente);

                ceeValori = LeggiValoreCEE("PPAVI");
                valori = LeggiValoriNI(f, 7);
                valori.Valore01 = FunzioniNumeriche.AggiungiValore(valori.Valore01, ceeValori.Importo);
                valori.Valore02 = FunzioniNumeriche.AggiungiValore(valori.Valore02, ceeValori.ImportoPrecedente);

                ceeValori = LeggiValoreCEE("PPAVII");
                valori = LeggiValoriNI(f, 7);
                valori.Valore01 = FunzioniNumeriche.AggiungiValore(valori.Valore01, ceeValori.Importo);
                valori.Valore02 = FunzioniNumeriche.AggiungiValore(valori.Valore02, ceeValori.ImportoPrecedente);

                // PPAVIII is not part of the row 7 sum. It is taken out of the totals in rows 9
                // and 14 further down, and PPAIX gets its own row 8.
                ceeValori = LeggiValoreCEE("PPAIX");
                valori = LeggiValoriNI(f, 8);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("PPA");
                valori = LeggiValoriNI(f, 9);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                // This block must follow the PPA assignment to row 9, because the subtraction
                // works on the value just written there. Swapping the two blocks would subtract
                // from an older value.
                ceeValori = LeggiValoreCEE("PPAVIII");
                valori = LeggiValoriNI(f, 9);
                valori.Valore01 = FunzioniNumeriche.SottraiValore(valori.Valore01, ceeValori.Importo);
                valori.Valore02 = FunzioniNumeriche.SottraiValore(valori.Valore02, ceeValori.ImportoPrecedente);

                ceeValori = LeggiValoreCEE("PPB");
                valori = LeggiValoriNI(f, 10);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("PPC");
                valori = LeggiValoriNI(f, 11);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("PPD");
                valori = LeggiValoriNI(f, 12);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("PPE");
                valori = LeggiValoriNI(f, 13);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("PP");
                valori = LeggiValoriNI(f, 14);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                // This applies the same adjustment to row 14, giving the PP total less PPAVIII. It
                // depends on row 14 having just been set from PP.
                ceeValori = LeggiValoreCEE("PPAVIII");
                valori = LeggiValoriNI(f, 14);
                valori.Valore01 = FunzioniNumeriche.SottraiValore(valori.Valore01, ceeValori.Importo);
                valori.Valore02 = FunzioniNumeriche.SottraiValore(valori.Valore02, ceeValori.ImportoPrecedente);

                // Row 15 mirrors item AO.
                ceeValori = LeggiValoreCEE("AO");
                valori = LeggiValoriNI(f, 15);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;
            }
        }

        /// <summary>
        /// Calcolo prospetto 63
        /// </summary>
        public void CalcoloProspetto063()
        {
            // Rows 1 to 7 mirror, in order, items EA, EB, EC, ED, EE, EF22 and E23. Each row gets
            // the current amount in Valore01 and the previous amount in Valore02, and a missing
            // schedule leaves everything untouched.
            Ceebilancioni? f = LeggiProspetto(63);
            if (f != null)
            {
                Ceebilancionivalori valori;
                Ceebilanciovalori ceeValori = new();
                ceeValori = LeggiValoreCEE("EA");
                valori = LeggiValoriNI(f, 1);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("EB");
                valori = LeggiValoriNI(f, 2);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("EC");
                valori = LeggiValoriNI(f, 3);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("ED");
                valori = LeggiValoriNI(f, 4);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("EE");
                valori = LeggiValoriNI(f, 5);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                // EF22 also feeds rows 4 to 6 of schedule 52, so both schedules show the same
                // source amounts.
                ceeValori = LeggiValoreCEE("EF22");
                valori = LeggiValoriNI(f, 6);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;

                ceeValori = LeggiValoreCEE("E23");
                valori = LeggiValoriNI(f, 7);
                valori.Valore01 = ceeValori.Importo;
                valori.Valore02 = ceeValori.ImportoPrecedente;
            }
        }


        /// <summary>
        /// Calcolo prospetto 69
        /// </summary>
        private void CalcoloProspetto069()
        {
            // Items APBI, APBII and APBIII each map to their own column (Valore01, Valore02 and
            // Valore03) across row 1 for opening, row 6 for change and row 14 for closing.
            Ceebilancioni? f = LeggiProspetto(69);
            if (f != null)
            {
                Ceebilancionivalori valori;
                Ceebilanciovalori ceeValori = new();

                decimal apertura = 0;
                decimal valore = 0;
                decimal saldo = 0;

                ceeValori = LeggiValoreCEE("APBI");
                // A group is handled only when it has at least one linked account. Otherwise its
                // column is left as it was.
                if (ceeValori.ListaConti != null && ceeValori.ListaConti.Count() > 0)
                {
                    // Opening is the previous amount, closing is the current amount, and change is
                    // closing minus opening. For example, an ImportoPrecedente of 5000 and an
                    // Importo of 6200 give 5000 in row 1, 1200 in row 6 and 6200 in row 14.
                    apertura = FunzioniNumeriche.ToDecimal((decimal?)ceeValori.ImportoPrecedente);
                    saldo = FunzioniNumeriche.ToDecimal((decimal?)ceeValori.Importo);
                    valore = saldo - apertura;
                    valori = LeggiValoriNI(f, 1);
                    // The guard checks only row 1's column. If that column already holds a nonzero
                    // value, the group writes nothing to rows 1, 6 or 14, which keeps content
                    // already there; a null or zero opening figure lets all three rows be
                    // refreshed.
                    if (FunzioniNumeriche.IsNullOrZero(valori.Valore01))
                    {
                        valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                        // Valore04 is shared by all three groups and is overwritten, not summed.
                        // After the method it holds the figures of the last group that passed its
                        // guard, which is APBIII when all three pass.
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                        valori = LeggiValoriNI(f, 6);
                        valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                        valori = LeggiValoriNI(f, 14);
                        valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                    }
                }

                ceeValori = LeggiValoreCEE("APBII");
                if (ceeValori.ListaConti != null && ceeValori.ListaConti.Count() > 0)
                {
                    // The three figures are recomputed from APBII alone, so nothing from APBI
                    // carries into this group.
                    apertura = 0;
                    valore = 0;
                    saldo = 0;
                    apertura = FunzioniNumeriche.ToDecimal((decimal?)ceeValori.ImportoPrecedente);
                    saldo = FunzioniNumeriche.ToDecimal((decimal?)ceeValori.Importo);
                    valore = saldo - apertura;
                    valori = LeggiValoriNI(f, 1);
                    if (FunzioniNumeriche.IsNullOrZero(valori.Valore02))
                    {
                        valori.Valore02 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                        valori = LeggiValoriNI(f, 6);
                        valori.Valore02 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                        valori = LeggiValoriNI(f, 14);
                        valori.Valore02 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                    }
                }

                // APBIII follows the same steps, with its guard and results in column Valore03.
                ceeValori = LeggiValoreCEE("APBIII");
                if (ceeValori.ListaConti != null && ceeValori.ListaConti.Count() > 0)
                {
                    apertura = 0;
                    valore = 0;
                    saldo = 0;
                    apertura = FunzioniNumeriche.ToDecimal((decimal?)ceeValori.ImportoPrecedente);
                    saldo = FunzioniNumeriche.ToDecimal((decimal?)ceeValori.Importo);
                    valore = saldo - apertura;
                    valori = LeggiValoriNI(f, 1);
                    if (FunzioniNumeriche.IsNullOrZero(valori.Valore03))
                    {
                        valori.Valore03 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                        valori = LeggiValoriNI(f, 6);
                        valori.Valore03 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                        valori = LeggiValoriNI(f, 14);
                        valori.Valore03 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                        valori.Valore04 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                    }
                }
            }
        }

        /// <summary>
        /// Calcolo prospetto 75
        /// </summary>
        private void CalcoloProspetto075()
        {
            Ceebilancioni? f = LeggiProspetto(75);
            // As for schedule 56, a missing record is created from the catalogue entry numbered 75
            // and attached to BilancioCorrente. First throws when that entry is absent.
            if (f == null)
            {
                Prospettini prospetto = ListaProspettiNI.First(x => x.NumeroProspetto == 75);
                f = new()
                {
                    IdCeeBilancio = BilancioCorrente.Id,
                    IdProspetto = prospetto.Id,
                };
                BilancioCorrente.ListaProspettiNI.Add(f);
                f.ListaValori = new ObservableCollection<Ceebilancionivalori>();
            }
            Ceebilancionivalori partecipazioni = new();
            // The reuse rule is the same as in schedule 56. A single existing row is kept, and any
            // other count appends a new row with Ordine 1.
            if (f.ListaValori.Count() == 1)
                partecipazioni = f.ListaValori.First();
            else
            {
                partecipazioni.Ordine = 1;
                f.ListaValori.Add(partecipazioni);
            }
            Ceebilanciovalori partecipazioniCEE = new();
            partecipazioniCEE = LeggiValoreCEE("APCIIa");
            // Valore01 is overwritten with the current APCIIa amount. Valore06 is passed its
            // existing content together with that amount to AggiungiValore, so its result depends
            // on what earlier runs left there.
            partecipazioni.Valore01 = partecipazioniCEE.Importo;
            partecipazioni.Valore06 = FunzioniNumeriche.AggiungiValore(partecipazioni.Valore06, partecipazioniCEE.Importo);
        }

        /// <summary>
        /// Calcolo prospetto 81
        /// </summary>
        private void CalcoloProspetto081()
        {
            // Schedule 81 combines items APCIIa and APCIIb at account level rather than using
            // their aggregated amounts.
            Ceebilancioni? f = LeggiProspetto(81);
            if (f != null)
            {
                Ceebilancionivalori valori;
                Ceebilanciovalori ceeValori = new();

                decimal apertura = 0;
                decimal valore = 0;
                decimal saldo = 0;
                ceeValori = LeggiValoreCEE("APCIIa");
                if (ceeValori.ListaConti != null && ceeValori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti ele in ceeValori.ListaConti)
                    {
                        // Each linked account is matched in SaldiConti on both id (IdSottoconto
                        // against IdConto) and type. First throws InvalidOperationException when
                        // an account has no balance entry, which stops the whole calculation.
                        SaldiContabili saldi = SaldiConti.First(x => x.IdConto == ele.IdSottoconto && x.TipoConto == ele.Tipo);
                        apertura += saldi.Apertura;
                        // The movement for each account is closing minus opening. For accounts
                        // with opening 100 and closing 150, and opening 40 and closing 20, the
                        // totals are opening 140, change 30 and closing 170.
                        valore += saldi.Saldo - saldi.Apertura;
                        saldo += saldi.Saldo;
                    }
                }
                // The accumulators are deliberately not reset here, so APCIIb accounts add onto
                // the APCIIa totals.
                ceeValori = LeggiValoreCEE("APCIIb");
                if (ceeValori.ListaConti != null && ceeValori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti ele in ceeValori.ListaConti)
                    {
                        SaldiContabili saldi = SaldiConti.First(x => x.IdConto == ele.IdSottoconto && x.TipoConto == ele.Tipo);
                        apertura += saldi.Apertura;
                        valore += saldi.Saldo - saldi.Apertura;
                        saldo += saldi.Saldo;
                    }
                }
                // Rows 1 to 3 are written even when neither group has accounts, in which case they
                // receive zero. Each figure is rounded by Arrotonda with 0 decimals, cast to int,
                // and repeated in Valore09.
                valori = LeggiValoriNI(f, 1);
                valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                valori.Valore09 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                valori = LeggiValoriNI(f, 2);
                valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                valori.Valore09 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                valori = LeggiValoriNI(f, 3);
                valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                valori.Valore09 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
            }
        }

        /// <summary>
        /// Calcolo prospetto 84
        /// </summary>
        private void CalcoloProspetto084()
        {
            // Schedule 84 uses the same account-level summation as schedule 81, but for item
            // APCIII only.
            Ceebilancioni? f = LeggiProspetto(84);
            if (f != null)
            {
                Ceebilancionivalori valori;
                Ceebilanciovalori ceeValori = new();

                decimal apertura = 0;
                decimal valore = 0;
                decimal saldo = 0;
                ceeValori = LeggiValoreCEE("APCIII");
                if (ceeValori.ListaConti != null && ceeValori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti ele in ceeValori.ListaConti)
                    {
                        SaldiContabili saldi = SaldiConti.First(x => x.IdConto == ele.IdSottoconto && x.TipoConto == ele.Tipo);
                        apertura += saldi.Apertura;
                        valore += saldi.Saldo - saldi.Apertura;
                        saldo += saldi.Saldo;
                    }
                    // The writes sit inside the account check, so with no linked accounts rows 1
                    // to 3 keep their earlier values instead of being zeroed.
                    valori = LeggiValoriNI(f, 1);
                    valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                    valori.Valore09 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                    valori = LeggiValoriNI(f, 2);
                    valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                    valori.Valore09 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                    valori = LeggiValoriNI(f, 3);
                    valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                    valori.Valore09 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                }
            }
        }

        /// <summary>
        /// Calcolo prospetto 87
        /// </summary>
        private void CalcoloProspetto087()
        {
            Ceebilancioni? f = LeggiProspetto(87);
            if (f != null)
            {
                Ceebilancionivalori valori;
                Ceebilanciovalori ceeValori = new();

                decimal apertura = 0;
                decimal valore = 0;
                decimal saldo = 0;
                // This uses the same summation on item APD. Row 4 of schedule 62 reads the same
                // item from its aggregated amounts instead.
                ceeValori = LeggiValoreCEE("APD");
                if (ceeValori.ListaConti != null && ceeValori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti ele in ceeValori.ListaConti)
                    {
                        SaldiContabili saldi = SaldiConti.First(x => x.IdConto == ele.IdSottoconto && x.TipoConto == ele.Tipo);
                        apertura += saldi.Apertura;
                        valore += saldi.Saldo - saldi.Apertura;
                        saldo += saldi.Saldo;
                    }
                    // Opening, change and closing go into both Valore02 and Valore03 of rows 1 to
                    // 3, and Valore01 is left untouched.
                    valori = LeggiValoriNI(f, 1);
                    valori.Valore02 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                    valori.Valore03 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                    valori = LeggiValoriNI(f, 2);
                    valori.Valore02 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                    valori.Valore03 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                    valori = LeggiValoriNI(f, 3);
                    valori.Valore02 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                    valori.Valore03 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                }
            }
        }

        /// <summary>
        /// Calcolo prospetto 88
        /// </summary>
        private void CalcoloProspetto088()
        {
            Ceebilancioni? f = LeggiProspetto(88);
            if (f != null)
            {
                Ceebilancionivalori valori;
                Ceebilanciovalori ceeValori = new();

                decimal apertura = 0;
                decimal valore = 0;
                decimal saldo = 0;
                // This uses the same summation on liability item PPB, which schedule 62 also
                // reports in row 10 from its aggregated amounts.
                ceeValori = LeggiValoreCEE("PPB");
                if (ceeValori.ListaConti != null && ceeValori.ListaConti.Count() > 0)
                {
                    foreach (Ceebilancioconti ele in ceeValori.ListaConti)
                    {
                        SaldiContabili saldi = SaldiConti.First(x => x.IdConto == ele.IdSottoconto && x.TipoConto == ele.Tipo);
                        apertura += saldi.Apertura;
                        valore += saldi.Saldo - saldi.Apertura;
                        saldo += saldi.Saldo;
                    }
                    // Results go into rows 1, 3 and 6, each in Valore01 and Valore05, while rows
                    // 2, 4 and 5 are not touched.
                    valori = LeggiValoriNI(f, 1);
                    valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                    valori.Valore05 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
                    valori = LeggiValoriNI(f, 3);
                    valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                    valori.Valore05 = (int)FunzioniNumeriche.Arrotonda(valore, 0);
                    valori = LeggiValoriNI(f, 6);
                    valori.Valore01 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                    valori.Valore05 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
                }
            }
        }
        #endregion
    }
}
