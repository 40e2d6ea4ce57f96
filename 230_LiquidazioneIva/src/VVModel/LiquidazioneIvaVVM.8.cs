/*
 * Prints the closing totals section of a VAT settlement report through AggiornaRiga and, while
 * printing, works out the net figures stored on LiquidazioneIva. It starts from each activity's
 * balance, then applies a fixed sequence of adjustments, each printed as a row and applied to
 * running totals. The adjustments are initial credit, F24 compensation, refunds, previous credit,
 * tax variation, unpaid VAT, tax credits, a carried small debt, the advance and periodic payments.
 * It ends with quarterly interest, rounding and the result line. The method reads class state such
 * as ListaAttivita, ListaDatiAttivita, LiquidazionePrecedente, StampaPeriodo,
 * MeseLiquidazioneFinale, MeseFinale and DgContabilita. It writes AttivitaDatiAnnuali,
 * DatiLiquidazioneAttivita, Pagina, CalcoloStampa and several LiquidazioneIva fields. A positive
 * TotalePeriodico means VAT owed and a negative one means credit; the first amount column takes
 * items that lower it and the second takes items that raise it.
 */
using LibreriaContabilita.Model;
using LiquidazioneIva.Model;
using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using static Libreria.FunzioniNumeriche;
using static Libreria.FunzioniStringhe;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Each amount row goes through the AggiornaRiga overload taking a description and two
        /// amounts; each border or spacer row goes through the overload taking a ready-made string.
        /// Every adjustment updates TotalePeriodico and also one of the two column totals, so the
        /// printed "Totali" row and the net figure move together.
        /// </summary>
        private void StampaTotaliIva()
        {
            int pm = 100;   //Utilizzata per dividere gli interessi
            // Multiplies a negative final total at the end so that a credit prints as a positive
            // amount in the first column.
            int pn = -1;    //Utilizzata per ribaltare la somma
            // Adds a heading to the running CalcoloStampa text before any totals are printed.
            this.CalcoloStampa += "Stampa totali" + Environment.NewLine;
            // TotaleCreditoPeriodico collects amounts printed in the second column (raising the
            // net), TotalePeriodicoDebito those in the first column (lowering it), and
            // TotalePeriodico is their running difference.
            decimal? TotaleCreditoPeriodico = 0.00M, TotalePeriodicoDebito = 0.00M, TotalePeriodico = 0.00M;
            // First() throws when no activity has a non-zero Id or the first activity by Codice
            // has no year equal to StampaEsercizio; bridator settings (PeriodicitaIva, RegimeIVA,
            // VersamentoIVTrimestre) drive every branch below.
            AttivitaDatiAnnuali = this.ListaAttivita.Where(x => x.Id != 0).OrderBy(o => o.Codice).First().ListaEsercizi.Where(a => a.Anno == StampaEsercizio).First();
            string riga = string.Empty;
            // With several activities a summary box lists each one; with exactly one only a
            // separator is printed and bridator balance is taken directly; with none a new box is
            // opened and every total stays zero.
            if (ListaDatiAttivita.Count() > 1)
            {
                // Closes the box of the previous section so the summary can start on a new page
                // with its own header.
                riga = "└──────────────────────────────────────────────────┴───────────────┴──────────────┘";
                AggiornaRiga(riga, new Aziendeattivita());
                // Advances the page counter before the summary box is opened.
                Pagina += 1;
                riga = "┌─────────────────────────────────────────────────────────────────────────────────┐";
                AggiornaRiga(riga, new Aziendeattivita());
                riga = "│Riepilogo di tutte le attività                                                   │";
                AggiornaRiga(riga, new Aziendeattivita());
                riga = "├──────────────────────────────────────────────────┬───────────────┬──────────────┤";
                AggiornaRiga(riga, new Aziendeattivita());
                riga = "│Attività         .                                │    Credito    │    Debito    │";
                AggiornaRiga(riga, new Aziendeattivita());
                riga = "├──────────────────────────────────────────────────┼───────────────┼──────────────┤";
                AggiornaRiga(riga, new Aziendeattivita());
                // Only activities with a non-zero Id are listed; an activity with no matching
                // entry in ListaDatiAttivita gets no row and adds nothing.
                foreach (Aziendeattivita itema in this.ListaAttivita.Where(x => x.Id != 0))
                {
                    DatiLiquidazioneAttivita = ListaDatiAttivita.Where(x => x.IdAttivita == itema.Id).FirstOrDefault();
                    if (DatiLiquidazioneAttivita != null)
                    {
                        // A positive Saldo goes to the second column and TotaleCreditoPeriodico;
                        // zero or negative goes, as an absolute value, to the first column and
                        // TotalePeriodicoDebito. Example: Saldo -120 prints 120 in the first
                        // column and adds 120 to TotalePeriodicoDebito.
                        if (DatiLiquidazioneAttivita.Saldo > 0.00M)
                        {
                            AggiornaRiga(itema.Descrizione, 0.00M, DatiLiquidazioneAttivita.Saldo, new Aziendeattivita(), false, false);
                            TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, DatiLiquidazioneAttivita.Saldo);
                        }
                        else
                        {
                            AggiornaRiga(itema.Descrizione, Math.Abs((decimal)DatiLiquidazioneAttivita.Saldo), 0.00M, new Aziendeattivita(), false, false);
                            TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, Math.Abs((decimal)DatiLiquidazioneAttivita.Saldo));
                        }
                    }
                }
                riga = "├──────────────────────────────────────────────────┼───────────────┼──────────────┤";
                AggiornaRiga(riga, new Aziendeattivita());
                // Prints the two column sums before they are netted, in the same column order as
                // the activity rows.
                AggiornaRiga("Totale periodico", TotalePeriodicoDebito, TotaleCreditoPeriodico, new Aziendeattivita(), false, false);
                riga = "├──────────────────────────────────────────────────┼───────────────┼──────────────┤";
                AggiornaRiga(riga, new Aziendeattivita());
                // Net of the two sums. Example: activities with Saldo 500 and -200 give 500 - 200
                // = 300, printed as "Debito periodo" 300 in the second column.
                TotalePeriodico = TotaleCreditoPeriodico;
                TotalePeriodico = SottraiValore(TotalePeriodico, TotalePeriodicoDebito);
                if (TotalePeriodico > 0.00M)
                {
                    AggiornaRiga("Debito periodo", 0.00M, TotalePeriodico, new Aziendeattivita(), false, false);
                }
                else
                {
                    // A zero or negative net prints its absolute value as "Credito periodo"; a net
                    // of exactly zero therefore still prints a row showing 0.
                    AggiornaRiga("Credito periodo", Math.Abs((decimal)TotalePeriodico), 0.00M, new Aziendeattivita(), false, false);
                }
            }
            else
            {
                if (ListaDatiAttivita.Count() == 1)
                {
                    riga = "├──────────────────────────────────────────────────┼───────────────┼──────────────┤";
                    AggiornaRiga(riga, new Aziendeattivita());
                    // With a single activity no per-activity row is printed, but its Saldo feeds
                    // the totals with the same sign rule as the loop above.
                    DatiLiquidazioneAttivita = ListaDatiAttivita.First();
                    if (DatiLiquidazioneAttivita.Saldo > 0.00M)
                        TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, DatiLiquidazioneAttivita.Saldo);
                    else
                        TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, Math.Abs((decimal)DatiLiquidazioneAttivita.Saldo));
                    TotalePeriodico = TotaleCreditoPeriodico;
                    TotalePeriodico = SottraiValore(TotalePeriodico, TotalePeriodicoDebito);
                }
                else
                {
                    // With no activity data only the top border is printed, so the rows that
                    // follow still sit inside a box; all totals stay at zero.
                    riga = "┌──────────────────────────────────────────────────┬───────────────┬──────────────┐";
                    AggiornaRiga(riga, new Aziendeattivita());
                }
            }
            // Stores the net of the activity balances alone, before any of the adjustments below
            // are applied.
            LiquidazioneIva.CreditoDebitoPeriodo = TotalePeriodico;
            //Calcola acconto da vesare
            if (StampaPeriodo == MeseLiquidazioneFinale || (StampaPeriodo == 12 && AttivitaDatiAnnuali.PeriodicitaIva == "M") || (StampaPeriodo == 4 && AttivitaDatiAnnuali.PeriodicitaIva == "T"))
            {
                // Quarterly filers read tribute 6035 and all others 6013, always for month 12 of
                // the printed year with type "T" and "AC".
                if (AttivitaDatiAnnuali.PeriodicitaIva == "T")
                    LiquidazioneIva.AccontoVersato = LibreriaContabilita.LiquidazioneIva.LeggiTributo(StampaEsercizio, 12, "T", 6035, "AC");
                else
                    LiquidazioneIva.AccontoVersato = LibreriaContabilita.LiquidazioneIva.LeggiTributo(StampaEsercizio, 12, "T", 6013, "AC");
            }
            //Riporta l'eventuale credito iniziale
            if (LiquidazioneIva.CreditoIvaIniziale != 0.00M)
            {
                // The row label depends on the period and sign, but the value always goes in the
                // first column with its stored sign.
                if (StampaPeriodo == MeseLiquidazioneFinale)
                {
                    AggiornaRiga("Credito I.V.A. iniziale", LiquidazioneIva.CreditoIvaIniziale, 0.00M, new Aziendeattivita(), false, false);
                }
                else
                {
                    if (LiquidazioneIva.CreditoIvaIniziale > 0.00M)
                    {
                        AggiornaRiga("Credito iniziale utilizzato", LiquidazioneIva.CreditoIvaIniziale, 0.00M, new Aziendeattivita(), false, false);
                    }
                    else
                    {
                        AggiornaRiga("Credito iniziale estromesso dalla liquidazione", LiquidazioneIva.CreditoIvaIniziale, 0.00M, new Aziendeattivita(), false, false);
                    }
                }
                // The signed initial credit is subtracted from the net and added to the
                // first-column total. Example: a net of 300 with an initial credit of 100 leaves
                // 200.
                TotalePeriodico = SottraiValore(TotalePeriodico, LiquidazioneIva.CreditoIvaIniziale);
                TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, LiquidazioneIva.CreditoIvaIniziale);
            }
            //Riporta l'eventuale credito compensabile in F24 su un'altra chiusa
            if (StampaPeriodo == MeseLiquidazioneFinale)
            {
                // In the final month the amount read by LeggiTributo6099F24 is added back to the
                // net and the second column. This offsets part of the initial credit subtracted
                // above.
                decimal ImportoCompensato = LibreriaContabilita.LiquidazioneIva.LeggiTributo6099F24(StampaEsercizio);
                if (ImportoCompensato != 0.00M)
                {
                    AggiornaRiga("Credito I.V.A. iniziale compensato in F24", 0.00M, (decimal?)ImportoCompensato, new Aziendeattivita(), false, false);
                    TotalePeriodico = AggiungiValore(TotalePeriodico, (decimal?)ImportoCompensato);
                    TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, (decimal?)ImportoCompensato);
                }
                // Sums CreditoRimborso over every liquidation in ListaLiquidazioniIva; LINQ Sum
                // over nullable decimals skips nulls and gives 0 for an empty list.
                decimal? ImportoRichiestoRimborso = ListaLiquidazioniIva.Sum(x => x.CreditoRimborso);
                if (!IsNullOrZero(ImportoRichiestoRimborso))
                {
                    AggiornaRiga("Credito I.V.A. richiesto a rimborso", 0.00M, ImportoRichiestoRimborso, new Aziendeattivita(), false, false);
                    TotalePeriodico = AggiungiValore(TotalePeriodico, ImportoRichiestoRimborso);
                    TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, ImportoRichiestoRimborso);
                }
            }
            // Math.Abs makes the refund always raise the net, whatever sign it is stored with; the
            // printed value is the raw stored one.
            if (!IsNullOrZero(LiquidazioneIva.CreditoRimborso))
            {
                AggiornaRiga("Credito iva richiesto a rimborso", 0.00M, LiquidazioneIva.CreditoRimborso, new Aziendeattivita(), false, false);
                TotalePeriodico = AggiungiValore(TotalePeriodico, Math.Abs((decimal)LiquidazioneIva.CreditoRimborso));
                TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, Math.Abs((decimal)LiquidazioneIva.CreditoRimborso));
                LiquidazioneIva.IvaNonVersata = LiquidazioneIva.IvaNonVersataDebito;
            }
            // Same treatment as the refund above: the absolute value raises the net and the
            // second-column total.
            if (!IsNullOrZero(LiquidazioneIva.CreditoUtilizzareF24))
            {
                AggiornaRiga("Credito iva compensabile in F24", 0.00M, LiquidazioneIva.CreditoUtilizzareF24, new Aziendeattivita(), false, false);
                TotalePeriodico = AggiungiValore(TotalePeriodico, Math.Abs((decimal)LiquidazioneIva.CreditoUtilizzareF24));
                TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, Math.Abs((decimal)LiquidazioneIva.CreditoUtilizzareF24));
                LiquidazioneIva.IvaNonVersata = LiquidazioneIva.IvaNonVersataDebito;
            }
            //Riporta il saldo del periodo precedente
            if (MesePrecedente > 0)
            {
                // The previous result is reduced by its refunded and F24-usable credit; only a
                // value still below zero is treated as a credit to carry.
                decimal? Precedente = LiquidazionePrecedente.RisultatoLiquidazione;
                Precedente = SottraiValore(Precedente, LiquidazionePrecedente.CreditoRimborso);
                Precedente = SottraiValore(Precedente, LiquidazionePrecedente.CreditoUtilizzareF24);
                if (Precedente < 0.00M)
                {
                    // Monthly filers use tribute 6000 plus the month in that month and year.
                    // Example: previous month 5 gives 6005 checked in month 5.
                    int codiceTributo = 6000 + LiquidazionePrecedente.Mese;
                    int meseApplicativo = LiquidazionePrecedente.Mese;
                    int annoApplicativo = LiquidazionePrecedente.Esercizio;
                    if (AttivitaDatiAnnuali.PeriodicitaIva == "T")
                    {
                        // Quarterly filers use 6030 plus month/3, looked up in the following
                        // month. Example: previous month 6 gives 6032 in month 7; month 12 gives
                        // 6034 in January of the next year.
                        codiceTributo = 6030 + (meseApplicativo / 3);
                        meseApplicativo += 1;
                        if (LiquidazionePrecedente.Mese == 12)
                        {
                            meseApplicativo = 1;
                            annoApplicativo += 1;
                        }
                        // For December without VersamentoIVTrimestre the month becomes 0. The
                        // lookup below is then skipped and the negative value computed above is
                        // kept.
                        if (LiquidazionePrecedente.Mese == 12 && AttivitaDatiAnnuali.VersamentoIVTrimestre != true)
                            meseApplicativo = 0;
                    }
                    // When a lookup happens, its remaining balance replaces the computed value,
                    // and a zero balance suppresses the carry.
                    if (meseApplicativo != 0)
                        Precedente = LibreriaContabilita.LiquidazioneIva.SaldoTributo(annoApplicativo, meseApplicativo, codiceTributo);
                    if (!IsNullOrZero(Precedente))
                    {
                        // The amount carried is the absolute previous RisultatoLiquidazione, not
                        // the balance used in the test; it lowers the net.
                        AggiornaRiga("Credito precedente", Math.Abs((decimal)LiquidazionePrecedente.RisultatoLiquidazione), 0.00M, new Aziendeattivita(), false, false);
                        TotalePeriodico = SottraiValore(TotalePeriodico, Math.Abs((decimal)LiquidazionePrecedente.RisultatoLiquidazione));
                        TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, Math.Abs((decimal)LiquidazionePrecedente.RisultatoLiquidazione));
                    }
                }
            }
            //Riporta la variazione d'imposta
            if (LiquidazioneIva.VariazioneImpostaCredito == 0.00M && LiquidazioneIva.VariazioneImpostaDebito == 0.00M)
                LiquidazioneIva.VariazioneImposta = null;
            if (LiquidazioneIva.VariazioneImpostaCredito != 0.00M || LiquidazioneIva.VariazioneImpostaDebito != 0.00M)
            {
                // The credit side is printed in the first column as an absolute value and the
                // debit side in the second as stored; the net changes by |debit| - |credit|.
                AggiornaRiga("Variazione d'imposta", Math.Abs(LiquidazioneIva.VariazioneImpostaCredito), LiquidazioneIva.VariazioneImpostaDebito, new Aziendeattivita(), false, false);
                TotalePeriodico = AggiungiValore(TotalePeriodico, Math.Abs(LiquidazioneIva.VariazioneImpostaDebito));
                TotalePeriodico = SottraiValore(TotalePeriodico, Math.Abs(LiquidazioneIva.VariazioneImpostaCredito));
                TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, Math.Abs(LiquidazioneIva.VariazioneImpostaCredito));
                TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, Math.Abs(LiquidazioneIva.VariazioneImpostaDebito));
                // When both sides are non-zero, the stored VariazioneImposta keeps only the
                // negated credit. Example: credit 50 and debit 0 store -50.
                if (LiquidazioneIva.VariazioneImpostaCredito != 0.00M)
                    LiquidazioneIva.VariazioneImposta = LiquidazioneIva.VariazioneImpostaCredito * -1.00M;
                else
                    LiquidazioneIva.VariazioneImposta = LiquidazioneIva.VariazioneImpostaDebito;
            }
            //Riporta l'iva non versata
            if (LiquidazioneIva.IvaNonVersataDebito == 0.00M && LiquidazioneIva.IvaNonVersataCredito == 0.00M)
                LiquidazioneIva.IvaNonVersata = null;
            if (LiquidazioneIva.IvaNonVersataDebito != 0.00M)
            {
                // Unpaid VAT is owed again, so it raises the net and the second column.
                AggiornaRiga("Iva non versata", 0.00M, LiquidazioneIva.IvaNonVersataDebito, new Aziendeattivita(), false, false);
                TotalePeriodico = AggiungiValore(TotalePeriodico, Math.Abs(LiquidazioneIva.IvaNonVersataDebito));
                TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, Math.Abs(LiquidazioneIva.IvaNonVersataDebito));
                LiquidazioneIva.IvaNonVersata = LiquidazioneIva.IvaNonVersataDebito;
            }
            if (LiquidazioneIva.IvaNonVersataCredito != 0.00M)
            {
                // VAT paid in excess lowers the net and is stored negated on IvaNonVersata.
                AggiornaRiga("Iva versata in eccesso", Math.Abs(LiquidazioneIva.IvaNonVersataCredito), 0.00M, new Aziendeattivita(), false, false);
                TotalePeriodico = SottraiValore(TotalePeriodico, Math.Abs(LiquidazioneIva.IvaNonVersataCredito));
                TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, Math.Abs(LiquidazioneIva.IvaNonVersataCredito));
                LiquidazioneIva.IvaNonVersata = LiquidazioneIva.IvaNonVersataCredito * -1.00M;
            }
            //Riporta i crediti da imposta utilizzabili
            if (LiquidazioneIva.CreditiImposta != 0.00M)
            {
                // Only credits with a non-zero ImportoUsato are printed, each lowering the net.
                // First throws if ListaCodiciF24 has no entry for the credit's CodiceTributo.
                foreach (CreditiImposta credito in ListaCrediti.Where(x => !IsNullOrZero(x.ImportoUsato)))
                {
                    Tabf24 tabOp = ListaCodiciF24.First(x => x.Codice == credito.CodiceTributo);
                    // The "##" format drops leading zeros, so month 3 prints as "3" and month 12
                    // as "12".
                    AggiornaRiga("Mese " + credito.Mese.ToString("##") + " - " + tabOp.Descrizione, credito.ImportoUsato, 0.00M, new Aziendeattivita(), false, false);
                    TotalePeriodico = SottraiValore(TotalePeriodico, credito.ImportoUsato);
                    TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, credito.ImportoUsato);
                    // A description longer than 40 characters gets a continuation row for
                    // characters 40 to 89. Example: length 65 prints the last 25 characters;
                    // length 90 or more prints exactly 50.
                    if (tabOp.Descrizione.Length > 40)
                    {
                        int Lunghezza = 50;
                        if (tabOp.Descrizione.Length < 90)
                            Lunghezza = tabOp.Descrizione.Length - 40;
                        // The continuation row has the text indented in a 51-wide first cell and
                        // the two amount cells blank, matching the table's 50/15/14 column widths.
                        string riga2 = Libreria.FunzioniStringhe.PadRight("│         " + tabOp.Descrizione.Substring(40, Lunghezza), 51) + "│ ";
                        riga2 += Libreria.FunzioniStringhe.PadLeft("", 13);
                        riga2 += " │";
                        riga2 += Libreria.FunzioniStringhe.PadLeft("", 13);
                        riga2 += " │";
                        AggiornaRiga(riga2, new Aziendeattivita());
                    }
                    // A description longer than 90 characters gets a second continuation row for
                    // characters 90 to 139. Example: length 100 prints 10 characters; anything
                    // from 140 up prints 50 and the rest is not shown.
                    if (tabOp.Descrizione.Length > 90)
                    {
                        int Lunghezza = 50;
                        if (tabOp.Descrizione.Length < 140)
                            Lunghezza = tabOp.Descrizione.Length - 90;
                        string riga2 = Libreria.FunzioniStringhe.PadRight("│         " + tabOp.Descrizione.Substring(90, Lunghezza), 51) + "│ ";
                        riga2 += Libreria.FunzioniStringhe.PadLeft("", 13);
                        riga2 += " │";
                        riga2 += Libreria.FunzioniStringhe.PadLeft("", 13);
                        riga2 += " │";
                        AggiornaRiga(riga2, new Aziendeattivita());
                    }
                }
            }
            //Riporta l'eventuale saldo del periodo precedente se minore dell'importo minimo di versamento
            if ((!IsNullOrZero(LiquidazionePrecedente.MeseLiquidazione) && LiquidazionePrecedente.MeseLiquidazione < 11) || (!IsNullOrZero(LiquidazionePrecedente.Trimestre) && LiquidazionePrecedente.Trimestre < 3))
            {
                // The debt is carried only if it is positive, below ImportoMinimoVersamentoIva,
                // and not flagged as paid. Otherwise it was settled on bridator own.
                if (LiquidazionePrecedente.RisultatoLiquidazione > 0.00M && LiquidazionePrecedente.RisultatoLiquidazione < DgContabilita.ImportoMinimoVersamentoIva && (LiquidazionePrecedente.swImportoVersato == null || LiquidazionePrecedente.swImportoVersato == false))
                {
                    // The carried small debt raises the net and the second column.
                    AggiornaRiga("Debito precedente", 0.00M, Math.Abs((decimal)LiquidazionePrecedente.RisultatoLiquidazione), new Aziendeattivita(), false, false);
                    TotalePeriodico = AggiungiValore(TotalePeriodico, Math.Abs((decimal)LiquidazionePrecedente.RisultatoLiquidazione));
                    TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, Math.Abs((decimal)LiquidazionePrecedente.RisultatoLiquidazione));
                }
            }
            if (!IsNullOrZero(LiquidazioneIva.AccontoVersato))
            {
                // The advance is subtracted only in the same final or annual periods in which it
                // was read above.
                if (StampaPeriodo == MeseLiquidazioneFinale || (StampaPeriodo == 12 && AttivitaDatiAnnuali.PeriodicitaIva == "M") || (StampaPeriodo == 4 && AttivitaDatiAnnuali.PeriodicitaIva == "T"))
                {
                    AggiornaRiga("Acconto I.V.A.", LiquidazioneIva.AccontoVersato, 0.00M, new Aziendeattivita(), false, false);
                    TotalePeriodico = SottraiValore(TotalePeriodico, LiquidazioneIva.AccontoVersato);
                    TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, LiquidazioneIva.AccontoVersato);
                }
            }
            if (StampaPeriodo == MeseLiquidazioneFinale)
            {
                decimal ImportoVersato = 0.00M, Interessi = 0.00M;     //Riporta i versamenti periodici
                // Periodic payments are summed over liquidations with month below 13 that are not
                // flagged as unpaid.
                foreach (LibreriaContabilita.Model.Liquidazioneiva Liquidazione in ListaLiquidazioniIva.Where(x => x.Mese < 13 && (x.swImportoNonVersato == null || x.swImportoNonVersato == false)))
                {
                    // Month 12 counts only with VersamentoIVTrimestre set or for monthly filers.
                    if (Liquidazione.Mese != 12 || AttivitaDatiAnnuali.VersamentoIVTrimestre == true || (Liquidazione.Mese == 12 && AttivitaDatiAnnuali.PeriodicitaIva == "M"))
                    {
                        // The paid amount is used when it is non-zero and either above the minimum
                        // or flagged as paid; otherwise the amount due is used instead.
                        // AggiungiValore's result is read with Value, so it must not be null here.
                        if (!IsNullOrZero(Liquidazione.ImportoVersato) && (Liquidazione.ImportoVersato > DgContabilita.ImportoMinimoVersamentoIva || Liquidazione.swImportoVersato == true))
                            ImportoVersato = AggiungiValore(ImportoVersato, Liquidazione.ImportoVersato).Value;
                        else
                            ImportoVersato = AggiungiValore(ImportoVersato, Liquidazione.ImportoDaVersare).Value;
                        Interessi = AggiungiValore(Interessi, Liquidazione.InteressiLiquidazione).Value;
                    }
                }
                if (ImportoVersato != 0.00M)
                {
                    // Payments already made lower the net, while the interest paid with them is
                    // added back below.
                    AggiornaRiga("Versamenti periodici", ImportoVersato, 0.00M, new Aziendeattivita(), false, false);
                    TotalePeriodico = SottraiValore(TotalePeriodico, ImportoVersato);
                    TotalePeriodicoDebito = AggiungiValore(TotalePeriodicoDebito, ImportoVersato);
                }
                if (Interessi != 0.00M)
                {
                    AggiornaRiga("Interessi periodici", 0.00M, Interessi, new Aziendeattivita(), false, false);
                    TotalePeriodico = AggiungiValore(TotalePeriodico, Interessi);
                    TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, Interessi);
                }
            }
            //Stampa il totale del periodo
            riga = "│" + Libreria.FunzioniStringhe.PadLeft("", 50, ' ') + "│ ";
            riga += Libreria.FunzioniStringhe.PadLeft("", 13);
            riga += " │";
            riga += Libreria.FunzioniStringhe.PadLeft("", 13);
            riga += " │";
            AggiornaRiga(riga, new Aziendeattivita());
            AggiornaRiga("Totali", TotalePeriodicoDebito, TotaleCreditoPeriodico, new Aziendeattivita(), false, false);
            // RisultatoLiquidazione is the net of the two printed totals. It is fixed here, before
            // quarterly interest and rounding, so it excludes both.
            LiquidazioneIva.RisultatoLiquidazione = TotaleCreditoPeriodico;
            LiquidazioneIva.RisultatoLiquidazione = SottraiValore(LiquidazioneIva.RisultatoLiquidazione, TotalePeriodicoDebito);
            // InteressiLiquidazione is reset here, so any period that fails the test below stores
            // zero interest.
            decimal? ImportoTrimestreIndebito = 0.00M;
            LiquidazioneIva.InteressiLiquidazione = 0.00M;
            // Interest applies to quarterly filers with a positive net, in a period other than 99,
            // when the final month is 9 or later or the net exceeds the minimum payment.
            if (AttivitaDatiAnnuali.PeriodicitaIva == "T" && TotalePeriodico > 0.00M && (MeseFinale >= 9 || TotalePeriodico > DgContabilita.ImportoMinimoVersamentoIva) && StampaPeriodo != 99)
            {
                // The base is the net unless RegimeIVA is "V" or VersamentoIVTrimestre is set, in
                // which case it stays zero and the interest is zero.
                if (AttivitaDatiAnnuali.RegimeIVA != "V")
                {
                    ImportoTrimestreIndebito = TotalePeriodico;
                    if (AttivitaDatiAnnuali.VersamentoIVTrimestre == true)
                        ImportoTrimestreIndebito = 0.00M;
                }
                // Interest is base times rate divided by pm, rounded to two decimals. Example:
                // base 1000 with a rate of 1 gives 10.00.
                LiquidazioneIva.InteressiLiquidazione = Arrotonda(((ImportoTrimestreIndebito * DgContabilita.InteressiLiquidazioneTrimestrale) / pm).Value, 2);
                // RegimeIVA "S" always ends with zero interest, even when a base was set.
                if (AttivitaDatiAnnuali.RegimeIVA == "S")
                    LiquidazioneIva.InteressiLiquidazione = 0.00M;
                if (LiquidazioneIva.InteressiLiquidazione != 0.00M)
                {
                    // A non-zero interest prints with its base in the label and raises the net and
                    // the second column.
                    AggiornaRiga("Interessi trimestrali su " + ImportoTrimestreIndebito.Value.ToString("##,###,###.00"), 0.00M, LiquidazioneIva.InteressiLiquidazione, new Aziendeattivita(), false, false);
                    TotalePeriodico = AggiungiValore(TotalePeriodico, LiquidazioneIva.InteressiLiquidazione);
                    TotaleCreditoPeriodico = AggiungiValore(TotaleCreditoPeriodico, LiquidazioneIva.InteressiLiquidazione);
                }
            }
            //Calcolo fina mese per ajuste descrizione risultato
            if (((AttivitaDatiAnnuali.PeriodicitaIva == "M" && MeseFinale >= 11) || (AttivitaDatiAnnuali.PeriodicitaIva == "T" && MeseFinale >= 9)) || TotalePeriodico > DgContabilita.ImportoMinimoVersamentoIva)
            {
                // The rounding row prints only in the final month. Its amount is the net minus
                // Arrotonda(net, 2), passed again through Arrotonda, and it is subtracted from the
                // net. The row prints even when this is zero.
                decimal Arrotondamento = 0.00M;
                if (StampaPeriodo == MeseLiquidazioneFinale)
                {
                    Arrotondamento = (decimal)TotalePeriodico;
                    Arrotondamento = SottraiValore(Arrotondamento, Arrotonda((decimal)TotalePeriodico, 2)).Value;
                    Arrotondamento = Arrotonda((decimal)Arrotondamento, 2);
                    AggiornaRiga("Arrotondamento", Arrotondamento, 0.00M, new Aziendeattivita(), false, false);
                    TotalePeriodico = SottraiValore(TotalePeriodico, Arrotondamento);
                }
            }
            // RisultatoFinale, unlike RisultatoLiquidazione, includes interest and rounding.
            LiquidazioneIva.RisultatoFinale = TotalePeriodico;
            // ImportoDaVersare stays zero unless the "Iva da versare" branch below sets it.
            LiquidazioneIva.ImportoDaVersare = 0.00M;
            //Copia valore del risultato nella mappa inferiore
            if (TotalePeriodico < 0.00M)
                AggiornaRiga("Iva a credito", TotalePeriodico * pn, 0.00M, new Aziendeattivita(), false, false);
            else
            {
                // A positive net is payable when the period is late in the year (month 11 or later
                // for monthly, 9 or later for quarterly) or when it exceeds the minimum payment.
                // Only then is ImportoDaVersare set.
                if ((AttivitaDatiAnnuali.PeriodicitaIva == "M" && MeseFinale >= 11) || (AttivitaDatiAnnuali.PeriodicitaIva == "T" && MeseFinale >= 9) || TotalePeriodico > DgContabilita.ImportoMinimoVersamentoIva)
                {
                    AggiornaRiga("Iva da versare", 0.00M, TotalePeriodico, new Aziendeattivita(), false, false);
                    LiquidazioneIva.ImportoDaVersare = TotalePeriodico;
                }
                else
                    if (TotalePeriodico != 0.00M)
                    AggiornaRiga("Iva a debito", 0.00M, TotalePeriodico, new Aziendeattivita(), false, false);
            }
            // Closes the totals box opened earlier in the report.
            riga = "└──────────────────────────────────────────────────┴───────────────┴──────────────┘";
            AggiornaRiga(riga, new Aziendeattivita());
        }
    }
}
