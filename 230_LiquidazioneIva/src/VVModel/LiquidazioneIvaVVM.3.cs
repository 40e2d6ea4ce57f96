/*
 * Computes the VAT settlement of one business activity for the selected year and period, and
 * writes its report lines, including a travel-agency margin section. CalcoloLiquidazioneIva takes
 * the month range from the activity's VAT periodicity for StampaEsercizio and StampaPeriodo and
 * copies the matching rows of the shared TotaliIva into TotaliIvaAttivita. It then runs the
 * sub-calculations in a fixed order against the DatiLiquidazioneAttivita record it has just
 * created. Calcolo74Ter groups travel-agency totals by VAT code, works out each code's margin base
 * or cost credit and the tax on that base, and prints a boxed table with one column per code.
 * CalcoloStampa gathers a running text trace of which calculations ran.
 */
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using LibreriaContabilita.Model;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Entry point for one activity; itema identifies the activity and listapn is passed on
        /// only to IvaPerCassa. Later steps read the shared fields TotaliIvaAttivita and
        /// DatiLiquidazioneAttivita, so they depend on the assignments made here first.
        /// </summary>
        private void CalcoloLiquidazioneIva(Model.Aziendeattivita itema, ObservableCollection<Primanota> listapn)
        {
            DateTime dataprec = new(StampaEsercizio, MeseIniziale, 1);

            // A fresh record is created and listed before any figure exists. The later steps add
            // into it (Calcolo74Ter adds Imposta74Ter and CreditoCosto74), and the last step
            // removes it again if the activity turned out to have no data.
            DatiLiquidazioneAttivita = new Model.DatiLiquidazioneAttivita();
            DatiLiquidazioneAttivita.IdAttivita = itema.Id;
            ListaDatiAttivita.Add(DatiLiquidazioneAttivita);

            // Appends to the trace text so the printed calculation log shows which activity was
            // being processed.
            CalcoloStampa = CalcoloStampa + "Calcolo attivita " + itema.Descrizione + Environment.NewLine;

            // Both bounds stay 0 when the periodicity code or the period number matches no case
            // below. The month filter then becomes Mese between 0 and 0, which selects only rows
            // stored with month 0.
            int meseattivitainizio = 0;
            int meseattivitafine = 0;

            // First() throws if the activity, or bridator data for StampaEsercizio, is missing, so each
            // activity must have a row for the year being printed.
            Model.Aziendeattivita attivitaorr = this.ListaAttivita.OrderBy(o => o.Codice).First(x => x.Id == itema.Id);
            Model.Aziendeattivitadatiannuali datiattivitaesercizio = attivitaorr.ListaEsercizi.First(a => a.Anno == StampaEsercizio);

            // M is monthly, T quarterly and A annual, going by the month ranges each case sets.
            // Any other code leaves the 0..0 range.
            switch (datiattivitaesercizio.PeriodicitaIva)
            {
                case "M":
                    switch (StampaPeriodo)
                    {
                        // For a monthly activity a period of 1 to 12 does not give the month
                        // itself: the range is the single month MeseIniziale, set elsewhere in the
                        // class.
                        case int n when n >= 1 && n <= 12:
                            meseattivitainizio = MeseIniziale;
                            meseattivitafine = MeseIniziale;
                            break;
                        // Period 13 covers the whole year, months 1 to 12, whatever the
                        // periodicity; it is also the only period that triggers IvaPerCassa below.
                        case 13:
                            meseattivitainizio = 1;
                            meseattivitafine = 12;
                            break;
                        // Period 99 is treated like an ordinary monthly period, the single month
                        // MeseIniziale.
                        case 99:
                            meseattivitainizio = MeseIniziale;
                            meseattivitafine = MeseIniziale;
                            break;
                    }
                    break;
                case "T":
                    // When the period list offered to the user contains a quarter entry,
                    // StampaPeriodo counts quarters (1 to 4). Otherwise it counts months and is
                    // mapped below.
                    if (this.ListaPeriodo.FirstOrDefault(x => x.Descrizione.Contains("Trimestre")) != null)
                    {
                        switch (StampaPeriodo)
                        {
                            case 1:
                                meseattivitainizio = 1;
                                meseattivitafine = 3;
                                break;
                            case 2:
                                meseattivitainizio = 4;
                                meseattivitafine = 6;
                                break;
                            case 3:
                                meseattivitainizio = 7;
                                meseattivitafine = 9;
                                break;
                            case 4:
                                meseattivitainizio = 10;
                                meseattivitafine = 12;
                                break;
                            // Period 99 maps to the fourth quarter, months 10 to 12, the same as
                            // case 4.
                            case 99:
                                meseattivitainizio = 10;
                                meseattivitafine = 12;
                                break;
                            case 13:
                                meseattivitainizio = 1;
                                meseattivitafine = 12;
                                break;
                        }
                    }
                    else
                    {
                        // StampaPeriodo is a month here. Only the month that closes a quarter
                        // yields a range: 6 gives months 4 to 6. Months inside a quarter, such as
                        // 5, give 0..0, so a quarterly activity has nothing to settle in those
                        // months.
                        switch (StampaPeriodo)
                        {
                            case 1:
                            case 2:
                                meseattivitainizio = 0;
                                meseattivitafine = 0;
                                break;
                            case 3:
                                meseattivitainizio = 1;
                                meseattivitafine = 3;
                                break;
                            case 4:
                            case 5:
                                meseattivitainizio = 0;
                                meseattivitafine = 0;
                                break;
                            case 6:
                                meseattivitainizio = 4;
                                meseattivitafine = 6;
                                break;
                            case 7:
                            case 8:
                                meseattivitainizio = 0;
                                meseattivitafine = 0;
                                break;
                            case 9:
                                meseattivitainizio = 7;
                                meseattivitafine = 9;
                                break;
                            case 10:
                            case 11:
                                meseattivitainizio = 0;
                                meseattivitafine = 0;
                                break;
                            // Month 12 and period 99 both close the last quarter, months 10 to 12.
                            case 12:
                            case 99:
                                meseattivitainizio = 10;
                                meseattivitafine = 12;
                                break;
                            case 13:
                                meseattivitainizio = 1;
                                meseattivitafine = 12;
                                break;
                        }
                    }

                    break;
                // An annual activity always takes months 1 to 12, whatever StampaPeriodo is.
                case "A":
                    meseattivitainizio = 1;
                    meseattivitafine = 12;
                    break;
            }

            // Keeps this activity's rows whose month lies inside the range, leaving out register
            // AV, which is added separately on the next line.
            TotaliIvaAttivita = new ObservableCollection<TotaliIva>(TotaliIva.Where(x => x.IdAttivita == itema.Id & x.Mese >= meseattivitainizio & x.Mese <= meseattivitafine & x.Registro != "AV"));
            // AV rows get no lower month bound, so they build up from the start of the year. For
            // the second quarter, range 4 to 6, AV rows of months 1 to 6 are appended to the
            // in-range rows of the other registers.
            TotaliIvaAttivita = new ObservableCollection<TotaliIva>(TotaliIvaAttivita.Concat(TotaliIva.Where(x => x.IdAttivita == itema.Id & x.Mese <= meseattivitafine & x.Registro == "AV")));

            // The sub-calculations run in this order. Each one that is shown writes into the
            // DatiLiquidazioneAttivita created above, so that record must already exist.
            Calcolo74Ter(itema);

            CalcoloBeniUsati();

            CalcoloCorrispettivi(itema);

            CalcoloAcquistiVendite(itema);

            // The empty branch means ForfetizzazioneIVA runs only when the yearly data holds a
            // nonzero flat-rate value.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(AttivitaDatiAnnuali.ForfetizzazioneIVA))
            { }
            else
                ForfetizzazioneIVA(itema);

            // The cash-basis VAT step runs only for period 13, the whole-year settlement, and only
            // that step receives listapn.
            if (StampaPeriodo == 13)
                IvaPerCassa(itema, listapn);

            CtrDati(itema);

            // The summary is printed only when there are receipts or purchase/sales rows.
            // Otherwise the record added at the start is removed, so an activity with nothing to
            // settle leaves no entry in ListaDatiAttivita.
            if (ListaCorrispettivi.Count != 0 || ListaAcquistiVendite.Count() != 0)
                RiepilogoIva(itema);
            else
                this.ListaDatiAttivita.Remove(DatiLiquidazioneAttivita);
        }

        /// <summary>
        /// Margin calculation for an activity under VAT regime T. It groups the gross amounts of
        /// travel-agency VAT codes into one Dati74ter per code and derives rows L, M, P, the margin
        /// base or cost credit, and the tax. It adds that tax and credit to
        /// DatiLiquidazioneAttivita, then prints the table.
        /// </summary>
        private void Calcolo74Ter(Model.Aziendeattivita itema)
        {
            Model.Aziendeattivita attivitaorr = this.ListaAttivita.OrderBy(o => o.Codice).First(x => x.Id == itema.Id);
            Model.Aziendeattivitadatiannuali datiattivitaesercizio = attivitaorr.ListaEsercizi.First(a => a.Anno == StampaEsercizio);

            // Any regime other than T leaves the method at once, with no trace line, no totals and
            // no printed section.
            if (datiattivitaesercizio.RegimeIVA != "T") return;
            

            CalcoloStampa = CalcoloStampa + "Calcolo 74ter " + Environment.NewLine;

            ObservableCollection<Model.Dati74ter> lista74ter = new();

            // ToTRiA adds up the gross costs (register A) and ToTReA the gross revenues (registers
            // V and C). They are used only to decide whether the section is printed at all.
            decimal ToTRiA = 0;
            decimal ToTReA = 0;
            foreach (TotaliIva item in this.TotaliIvaAttivita)
            {
                // First throws if a total refers to a VAT code absent from ListaCodiciIva, so
                // every code used in the totals must be defined there.
                Codiciiva riga = this.ListaCodiciIva.First(x => x.Codice == item.CodiceIva);
                // Only codes with a travel-agency class take part. The class letter picks the cost
                // or revenue bucket below.
                if (!string.IsNullOrEmpty(riga.AgenziaViaggi))
                {
                    // One Dati74ter per VAT code, created the first time the code appears. The
                    // list keeps first-seen order, which becomes the column order of the printout
                    // and the order in which carried credit is used up.
                    Model.Dati74ter new74ter = lista74ter.FirstOrDefault(x => x.CodiceIva == item.CodiceIva);
                    if (new74ter == null)
                    {
                        new74ter = new Model.Dati74ter
                        {
                            CodiceIva = item.CodiceIva
                        };
                        lista74ter.Add(new74ter);
                    }

                    // The margin scheme works on gross figures, so the base and the tax are added
                    // together. For example, 1,000.00 plus 220.00 gives 1,220.00. The tax is split
                    // out again only after the margin is known.
                    decimal imponibileiva = Libreria.FunzioniNumeriche.ToDecimal(item.Imponibile) + Libreria.FunzioniNumeriche.ToDecimal(item.Imposta);
                    // Rows from other registers are ignored here, though their VAT code has
                    // already created an empty group.
                    switch (item.Registro)
                    {                        
                        case "A":
                        ToTRiA = ToTRiA + imponibileiva;
                        switch (riga.AgenziaViaggi)
                        {
                            case "C":
                                new74ter.CostiDentroCEE = new74ter.CostiDentroCEE + imponibileiva;
                                break;
                            // Mixed costs go both into their EEC or non-EEC bucket and into
                            // CostiMisti, which is F + H, the divisor of row L.
                            case "M":
                                new74ter.CostiMistiDentroCEE = new74ter.CostiMistiDentroCEE + imponibileiva;
                                new74ter.CostiMisti = new74ter.CostiMisti + imponibileiva;
                                break;
                            case "F":
                                new74ter.CostiFuoriCEE = new74ter.CostiFuoriCEE + imponibileiva;
                                break;
                            case "N":
                                new74ter.CostiMistiFuoriCEE = new74ter.CostiMistiFuoriCEE + imponibileiva;
                                new74ter.CostiMisti = new74ter.CostiMisti + imponibileiva;
                                break;
                        }
                        break;

                        case "V":
                        case "C":
                            ToTReA = ToTReA + imponibileiva;
                            switch (riga.AgenziaViaggi)
                        {
                            case "C":
                                new74ter.RicaviDentroCEE = new74ter.RicaviDentroCEE + imponibileiva;
                                break;
                            case "M":
                                new74ter.RicaviMistiDentroCEE = new74ter.RicaviMistiDentroCEE + imponibileiva;
                                break;
                            case "F":
                                new74ter.RicaviFuoriCEE = new74ter.RicaviFuoriCEE + imponibileiva;
                                break;
                            // Mixed revenue outside the EEC is added to RicaviFuoriCEE, the same
                            // bucket as class F. Only mixed EEC revenue feeds row B.
                            case "N":
                                new74ter.RicaviFuoriCEE = new74ter.RicaviFuoriCEE + imponibileiva;
                                break;
                        }
                        break;                        
                    }
                }
            }

            // With no costs and no revenues the method stops before anything is added to
            // DatiLiquidazioneAttivita or printed.
            if (ToTRiA == 0 && ToTReA == 0)
                return;

            //Calcolo Riga L
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                // L is the share of mixed EEC costs in all mixed costs. For example, F 300.00 and
                // H 200.00 make CostiMisti 500.00, and L = 300 / 500 × 100 = 60.00. It is computed
                // only when F is nonzero.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CostiMistiDentroCEE))
                    d74.RapportoCostiL = Libreria.FunzioniNumeriche.Arrotonda(d74.CostiMistiDentroCEE / d74.CostiMisti * 100, 2);
            }

            //Calcolo Corrispettivi imponibili relativi a viaggi misti
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                // M is the taxable part of mixed revenue. Example: B 1,000.00 with L 60.00 gives
                // 600.00. If there are no mixed EEC costs, L stays at bridator default and M uses that
                // value.
                d74.CorrispettiviImponibileM = Libreria.FunzioniNumeriche.Arrotonda((d74.RicaviMistiDentroCEE * d74.RapportoCostiL) / 100, 2);
            }

            //Calcolo costi deducibili
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                // P, the deductible costs, is E + F. Mixed costs outside the EEC (H) and costs
                // wholly outside the EEC (G) are not deductible here.
                d74.CostiDeducibiliP = d74.CostiDentroCEE + d74.CostiMistiDentroCEE;
            }

            foreach (Model.Dati74ter d74 in lista74ter)
            {
                // Taxable revenue is A + M. Revenue wholly outside the EEC (C) never reaches the
                // base.
                d74.CorrispettiviImponibile = d74.RicaviDentroCEE + d74.CorrispettiviImponibileM;
            }

            // A negative CreditoDebitoAgenziaViaggi in the previous settlement marks a cost
            // credit. It is turned positive here so it can be added to the costs; a positive or
            // zero value carries nothing.
            decimal creditopreceante = 0;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(this.LiquidazionePrecedente.CreditoDebitoAgenziaViaggi) && this.LiquidazionePrecedente.CreditoDebitoAgenziaViaggi < 0)
                creditopreceante = (Libreria.FunzioniNumeriche.ToDecimal(this.LiquidazionePrecedente.CreditoDebitoAgenziaViaggi) * -1);

            decimal costiprecedenti = creditopreceante;
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                //Se l'imponibile è maggiore rispetto al credito
                Codiciiva datiriga = this.ListaCodiciIva.First(x => x.Codice == d74.CodiceIva);
                // Carried cost credit is taken off only the first code whose revenue exceeds bridator
                // costs plus the carried amount. Once it is used, costiprecedenti drops to zero,
                // so the order of lista74ter decides which code absorbs it.
                if (d74.CorrispettiviImponibile > d74.CostiDeducibiliP + costiprecedenti)
                {
                    // Example: revenue 10,000.00, P 7,000.00, carried credit 1,000.00 gives a
                    // gross base of 2,000.00, and the carried credit counts as used.
                    d74.BaseImponibile = d74.CorrispettiviImponibile - (d74.CostiDeducibiliP + costiprecedenti);
                    d74.CreditoCosto = 0;
                    costiprecedenti = 0;
                }
                else
                {
                    // When costs plus carried credit reach or exceed the revenue, the base is zero
                    // and the surplus becomes this code's cost credit. Example: revenue 5,000.00,
                    // P 7,000.00, carried 1,000.00 gives credit 3,000.00. For a zero-rate code no
                    // credit is recorded and the carried amount is left for the next code.
                    d74.BaseImponibile = 0;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(datiriga.Aliquota))
                    {
                        d74.CreditoCosto = (d74.CostiDeducibiliP + costiprecedenti) - d74.CorrispettiviImponibile;
                        costiprecedenti = 0;
                    }
                    else
                    {
                        d74.CreditoCosto = 0;
                    }
                }

                decimal imposta74 = 0;
                decimal imponibile74 = 0;

                if (d74.BaseImponibile != 0)
                {
                    // The gross base is split back into taxable amount and tax using the code's
                    // rate. For example, 2,200.00 at 10 becomes 2,200 / 110 × 100 = 2,000.00
                    // taxable and 200.00 tax, rounded to two decimals.
                    imponibile74 = Libreria.FunzioniNumeriche.Arrotonda(d74.BaseImponibile / (100 + Libreria.FunzioniNumeriche.ToDecimal(datiriga.Aliquota)) * 100, 2);
                    imposta74 = d74.BaseImponibile - imponibile74;

                        // The tax of each code with a base is added to the activity's 74ter tax.
                        DatiLiquidazioneAttivita.Imposta74Ter = Libreria.FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.Imposta74Ter, imposta74);
                }

                // The cost credits of all codes are summed into the activity record, including
                // zero-rate codes, which contribute 0.
                DatiLiquidazioneAttivita.CreditoCosto74 = DatiLiquidazioneAttivita.CreditoCosto74 + d74.CreditoCosto;
            }

            // The section starts on a new report page, and a blank line goes through AggiornaRiga
            // first.
            Pagina = Pagina + 1;
            string stringa = string.Empty;

            AggiornaRiga(stringa, itema);

            stringa = "┌─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────┐";
            AggiornaRiga(stringa, itema);

            stringa = "│ *** AGENZIE DI VIAGGIO E TURISMO                                                                                                │";
            AggiornaRiga(stringa, itema);

            // Each VAT code gets a 14-character column: five spaces, the rate right-aligned in
            // five characters, and four spaces. Zero-rate codes get a blank column of the same
            // width, so the columns line up with the value rows.
            stringa = "│                                                           ALIQUOTA IVA  ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                Codiciiva datiriga = this.ListaCodiciIva.First(x => x.Codice == d74.CodiceIva);
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(datiriga.Aliquota))
                    stringa = stringa + "     " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(datiriga.Aliquota).ToString("##.00"), 5) + "    ";
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            // Each row is padded to a fixed width of 130 before the right border is added, so the
            // box edges line up whatever the number of codes.
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│     AMMONTARE DEI COSTI                                                                                                         │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        E) Interamente svolti nella CEE  ";
            // Value rows use the same 14-character columns, a space and the amount right-aligned
            // in 13. Zero or null amounts print as blanks rather than 0.00.
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CostiDentroCEE))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CostiDentroCEE).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        F) Misti per la parte CEE        ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CostiMistiDentroCEE))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CostiMistiDentroCEE).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        G) Interamente svolti fuori CEE  ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CostiFuoriCEE))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CostiFuoriCEE).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        H) Misti per la parte fuori CEE  ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CostiMistiFuoriCEE))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CostiMistiFuoriCEE).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        I) TOTALE DEI COSTI              ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                decimal totalecosti = d74.CostiDentroCEE + d74.CostiMistiDentroCEE + d74.CostiFuoriCEE + d74.CostiMistiFuoriCEE;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(totalecosti))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(totalecosti).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                                                                                                                 │";
            AggiornaRiga(stringa, itema);

            stringa = "│     AMMONTARE DEI CORRISPETTIVI                                                                                                 │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        A) Interamente svolti nella CEE  ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.RicaviDentroCEE))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.RicaviDentroCEE).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        B) Misti                         ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.RicaviMistiDentroCEE))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.RicaviMistiDentroCEE).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        C) Interamente svolti fuori CEE  ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.RicaviFuoriCEE))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.RicaviFuoriCEE).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        D) TOTALE DEI CORRISPETTIVI      ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                // Row D is recomputed as A + B + C for printing only.
                decimal totalerisc = d74.RicaviDentroCEE + d74.RicaviMistiDentroCEE + d74.RicaviFuoriCEE;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(totalerisc))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(totalerisc).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                                                                                                                 │";
            AggiornaRiga(stringa, itema);

            stringa = "│     RIPARTIZIONE DEI CORRISPETTIVI PER VIAGGI MISTI                                                                             │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        L) Rapporto tra costi relativi   ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                // L prints blank when it was never computed, that is when a code has no mixed EEC
                // costs.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.RapportoCostiL))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.RapportoCostiL).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                           viaggi misti nella CEE                                                                │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                           e costi complessivi misti                                                             │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                                 ( F : (F + H) x 100 )                                                           │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        M) Corrispettivi imponibili      ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CorrispettiviImponibileM))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CorrispettiviImponibileM).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                           relativi a viaggi misti                                                               │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                                       ( B x L : 100 )                                                           │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                                                                                                                 │";
            AggiornaRiga(stringa, itema);

            stringa = "│     AMMONTARE DEI COSTI DEDUCIBULI                                                                                              │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                        P) Costi deducibili              ";

            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CostiDeducibiliP))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CostiDeducibiliP).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                                                                                                                 │";
            AggiornaRiga(stringa, itema);

            stringa = "│     BASE IMPONIBILE O CREDITO DI COSTO                                                                                          │";
            AggiornaRiga(stringa, itema);

            stringa = "│                                           Corrispettivi imponibile      ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CorrispettiviImponibile))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CorrispettiviImponibile).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                           Costi debucibili              ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CostiDeducibiliP))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CostiDeducibiliP).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                           Credito costo precedente      ";
            // The carried credit is one figure for the whole activity, so it prints once in the
            // first column and not per code.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(creditopreceante))
                stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(creditopreceante).ToString("##,###,###.00"), 13);
            else
                stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            stringa = "│                                           CREDITO COSTO                 ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.CreditoCosto))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.CreditoCosto).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            // The base printed here is the gross margin before it is split into taxable amount and
            // tax, so it includes the VAT.
            stringa = "│                                           BASE IMPONIBILE LORDA         ";
            foreach (Model.Dati74ter d74 in lista74ter)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(d74.BaseImponibile))
                    stringa = stringa + " " + Libreria.FunzioniStringhe.PadLeft(Convert.ToDecimal(d74.BaseImponibile).ToString("##,###,###.00"), 13);
                else
                    stringa = stringa + Libreria.FunzioniStringhe.PadLeft("", 14);
            }
            stringa = Libreria.FunzioniStringhe.PadRight(stringa, 130) + "│";
            AggiornaRiga(stringa, itema);

            // Closes the box. The page counter was raised at the start of the section.
            stringa = "└─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────┘";
            AggiornaRiga(stringa, itema);
        }

        private void CalcoloBeniUsati()
        {

        }
         
    }
}
