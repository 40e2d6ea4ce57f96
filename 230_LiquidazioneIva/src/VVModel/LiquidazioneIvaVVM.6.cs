/*
 * Builds two boxed text tables for the VAT settlement printout of one activity, sending each row
 * through AggiornaRiga together with the activity. Both methods first append a heading to
 * CalcoloStampa and then read or change the shared DatiLiquidazioneAttivita totals.
 * ForfetizzazioneIVA prints the sales and receipts VAT before and after applying the
 * AttivitaDatiAnnuali flat-rate percentage, then stores the reduced values back into those totals.
 * IvaSospensione zeroes six suspended-VAT totals and sums the taxable amount and tax of blocked
 * entries registered in the period. It then prints whichever of those totals are non-zero.
 */
using Controlli;
using Libreria;
using LibreriaContabilita;
using LibreriaMagazzino;
using LiquidazioneIva.Model;
using Main;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using LibreriaContabilita.Model;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    { 
        /// <summary>
        /// Replaces the sales and receipts VAT with their flat-rate share and prints both gross and
        /// net figures. Each total is overwritten after bridator row is printed, so a second call would
        /// reduce the already-reduced amounts again.
        /// </summary>
        private void ForfetizzazioneIVA(Aziendeattivita itema)
        {
            // Divisor that turns the flat-rate percentage into a fraction. For example, VAT of
            // 1,000.00 at 50 gives 1,000.00 * 50 / 100 = 500.00.
            int CalcoloLiquidazione = 100;

            // Heading text goes straight into CalcoloStampa; every table row after it goes through
            // AggiornaRiga.
            CalcoloStampa = CalcoloStampa + "Calcolo Forfetizzazione " + Environment.NewLine;
            string riga = string.Empty;

            riga = "┌─────────────────────────────────────────┬────────────┬─────────────┬─────────────┐";
            AggiornaRiga(riga, itema);

            // The "!" and .Value throw if no flat-rate percentage is set. The percentage is
            // formatted with two decimals and padded to five characters, so 50 prints as "50.00".
            // It heads the gross (Lordo) and net (Netto) columns.
            riga = "│Forfetizzazione                          │   " + FunzioniStringhe.PadLeft(AttivitaDatiAnnuali.ForfetizzazioneIVA!.Value.ToString("##.00"), 5) + "%   │    Lordo    │    Netto    │";
            AggiornaRiga(riga, itema);

            riga = "├─────────────────────────────────────────┴────────────┼─────────────┼─────────────┤";
            AggiornaRiga(riga, itema);

            riga = "│Vendite                                               │";
            if (!DatiLiquidazioneAttivita.VenditeImposta.IsNullOrZero())
                riga += FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImposta!.Value.ToString("##,###,###.00"), 13) + "│";
            else
                riga += FunzioniStringhe.PadLeft("", 13) + "│";
            // Nullable arithmetic makes the product null when either operand is null, and .Value
            // then throws. Otherwise the result goes to Arrotonda with 2 decimals.
            decimal Valore = FunzioniNumeriche.Arrotonda(((DatiLiquidazioneAttivita.VenditeImposta * AttivitaDatiAnnuali.ForfetizzazioneIVA) / CalcoloLiquidazione)!.Value, 2);
            // A zero result prints as a blank 13-character cell rather than a formatted zero. The
            // same choice is made for the gross cell above.
            if (!Valore.IsNullOrZero())
                riga += FunzioniStringhe.PadLeft(Valore.ToString("##,###,###.00"), 13) + "│";
            else
                riga += FunzioniStringhe.PadLeft("", 13) + "│";
            AggiornaRiga(riga, itema);
            // The stored total is overwritten only after the row is printed, so the gross column
            // still shows the amount from before the reduction.
            DatiLiquidazioneAttivita. VenditeImposta = Valore;
            
            riga = "│Corrispettivi                                         │";
            if (!DatiLiquidazioneAttivita.CorrispettiviImposta.IsNullOrZero())
                riga += FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.CorrispettiviImposta!.Value.ToString("##,###,###.00"), 13) + "│";
            else
                riga += FunzioniStringhe.PadLeft("", 13) + "│";
            // Same calculation as for sales, applied to the receipts VAT with the same percentage
            // and divisor.
            Valore = FunzioniNumeriche.Arrotonda(((DatiLiquidazioneAttivita.CorrispettiviImposta * AttivitaDatiAnnuali.ForfetizzazioneIVA) / CalcoloLiquidazione)!.Value, 2);
            if (!Valore.IsNullOrZero())
                riga += FunzioniStringhe.PadLeft(Valore.ToString("##,###,###.00"), 13) + "│";
            else
                riga += FunzioniStringhe.PadLeft("", 13) + "│";
            AggiornaRiga(riga, itema);
            // Replaces the receipts VAT with bridator reduced value, as for sales.
            DatiLiquidazioneAttivita.CorrispettiviImposta = Valore;

            // The closing border's joins line up with the separator under the header, so the table
            // keeps three columns.
            riga = "└──────────────────────────────────────────────────────┴─────────────┴─────────────┘";
            AggiornaRiga(riga, itema);
        }

        /// <summary>
        /// Recomputes suspended sales VAT from the given journal entries and prints it only when at
        /// least one total that the current period would show is non-zero.
        /// </summary>
        private void IvaSospensione(Aziendeattivita itema, ObservableCollection<Primanota> listapn)
        {
            CalcoloStampa = CalcoloStampa + "Calcolo iva in sospensione " + Environment.NewLine;
            // The totals are reset first because AggiungiValore adds onto their current values;
            // without this, repeated calls would pile up amounts.
            DatiLiquidazioneAttivita.VenditeImponibileSospensione = 0;
            DatiLiquidazioneAttivita.VenditeImpostaSospensione = 0;
            DatiLiquidazioneAttivita.VenditeImponibileSospensioneCorrente = 0;
            DatiLiquidazioneAttivita.VenditeImpostaSospensioneCorrente = 0;
            DatiLiquidazioneAttivita.VenditeImponibileSospensionePrecedente = 0;
            DatiLiquidazioneAttivita.VenditeImpostaSospensionePrecedente = 0;
            
            // Only blocked rows that already have an id are counted; a null swProtocolloBloccato
            // counts as not blocked.
            foreach (Primanota pn in listapn.Where(x => x.swProtocolloBloccato.GetValueOrDefault() && x.Id != 0))
            {
                // Both period bounds are inclusive, so entries dated on the first or last day
                // count.
                if (pn.DataRegistrazione >= DataInizioPeriodo && pn.DataRegistrazione <= DataFinePeriodo)
                {
                    // The entry's causal. First throws if no causal in ListaCausali matches.
                    Causalicontabili c = ListaCausali.First(x => x.Id == pn.IdCausaleContabile);

                    // The "!" throws if the entry has no VAT line list. Each VAT line adds its own
                    // taxable amount and tax.
                    foreach (Primanotaiva pniva in pn.ListaIva!)
                    {
                        // The journal is the entry's register and section; si stays null when
                        // none matches. The cases below dereference it
                        // with "!", so an unknown journal code throws inside those cases.
                        Sezionaliiva? si = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == pn.RegistroIva && x.Sezionale == pn.SezionaleIVA);

                        // Only the FS and ISC causal types feed the totals; every other type is
                        // ignored.
                        switch (c.TipoCausale)
                        {
                            // An FS entry counts only when its causal uses the "V" register and
                            // the matching journal is flagged for suspended tax. Such entries go
                            // into the totals for the period itself.
                            case "FS": // Fattura di Vendita
                                if (c.RegistroIVA == "V" && si!.swSospensioneImposta.GetValueOrDefault())
                                {
                                    DatiLiquidazioneAttivita.VenditeImponibileSospensione = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.VenditeImponibileSospensione, pniva.Imponibile);
                                    DatiLiquidazioneAttivita.VenditeImpostaSospensione = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.VenditeImpostaSospensione, pniva.Imposta);
                                }
                                break;
                            // ISC entries check only the journal flag, not the causal's register.
                            // They are split by the document's year: StampaEsercizio's year goes
                            // to the current totals, any other year to the previous ones. A null
                            // DataDocumento throws.
                            case "ISC":
                                if (si!.swSospensioneImposta.GetValueOrDefault())
                                {
                                    if (pn.DataDocumento!.Value.Year == StampaEsercizio)
                                    {
                                        DatiLiquidazioneAttivita.VenditeImponibileSospensioneCorrente = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.VenditeImponibileSospensioneCorrente, pniva.Imponibile);
                                        DatiLiquidazioneAttivita.VenditeImpostaSospensioneCorrente = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.VenditeImpostaSospensioneCorrente, pniva.Imposta);
                                    }
                                    else
                                    {
                                        DatiLiquidazioneAttivita.VenditeImponibileSospensionePrecedente = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.VenditeImponibileSospensionePrecedente, pniva.Imponibile);
                                        DatiLiquidazioneAttivita.VenditeImpostaSospensionePrecedente = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.VenditeImpostaSospensionePrecedente, pniva.Imposta);
                                    }
                                }
                                break;
                        }
                    }
                }
            }

            // Iva in sospensione Vendite
            if (!(DatiLiquidazioneAttivita.VenditeImponibileSospensione.IsNullOrZero() &&
                DatiLiquidazioneAttivita.VenditeImpostaSospensione.IsNullOrZero() &&
                (StampaPeriodo != MeseLiquidazioneFinale || (DatiLiquidazioneAttivita.VenditeImponibileSospensioneCorrente.IsNullOrZero() &&
                                                       DatiLiquidazioneAttivita.VenditeImpostaSospensioneCorrente.IsNullOrZero())) &&
                DatiLiquidazioneAttivita.VenditeImponibileSospensionePrecedente.IsNullOrZero() &&
                DatiLiquidazioneAttivita.VenditeImpostaSospensionePrecedente.IsNullOrZero()))
            {
                // The box is skipped only when every total is zero. Current-year totals count only
                // when StampaPeriodo is MeseLiquidazioneFinale, so outside the final month,
                // current-year ISC amounts alone print nothing.
                string riga = string.Empty;
                riga = "┌─────────────────────────────────────────────────────────────────────────────┬─────────────┬─────────────┐";
                AggiornaRiga(riga, itema);

                riga = "│Iva in sospensione (Vendite)                                                 │  Imponibile │   Imposta   │";
                AggiornaRiga(riga, itema);

                riga = "├─────────────────────────────────────────────────────────────────────────────┼─────────────┼─────────────┤";
                AggiornaRiga(riga, itema);

                // This row appears when either the taxable amount or the tax for the period is
                // non-zero; the other cell may be blank.
                if (DatiLiquidazioneAttivita.VenditeImponibileSospensione != 0 || DatiLiquidazioneAttivita.VenditeImpostaSospensione != 0)
                {
                    // Both labels are padded to the same width so the figure cells line up with
                    // the header.
                    if (StampaPeriodo != MeseLiquidazioneFinale)
                        riga = "│Operazioni effettuate nel periodo                                            │";
                    else
                        riga = "│Operazioni effettuate nell'anno                                              │";

                    if (!DatiLiquidazioneAttivita.VenditeImponibileSospensione.IsNullOrZero())
                        riga += FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImponibileSospensione!.Value.ToString("##,###,###.00"), 13) + "│";
                    else
                        riga += FunzioniStringhe.PadLeft("", 13) + "│";

                    if (!DatiLiquidazioneAttivita.VenditeImpostaSospensione.IsNullOrZero())
                        riga += FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImpostaSospensione!.Value.ToString("##,###,###.00"), 13) + "│";
                    else
                        riga += FunzioniStringhe.PadLeft("", 13) + "│";
                    AggiornaRiga(riga, itema);
                }

                // Rows for the current and previous years are printed only in the final settlement
                // month.
                if (StampaPeriodo == MeseLiquidazioneFinale)
                {
                    // Current-year ISC amounts: operations dated in this year whose tax falls due
                    // in later years.
                    if (DatiLiquidazioneAttivita.VenditeImponibileSospensioneCorrente != 0 || DatiLiquidazioneAttivita.VenditeImpostaSospensioneCorrente != 0)
                    {
                        riga = "│Operazioni effettuate nell'anno ma con imposta esigibile in anni successivi  │";

                        if (!DatiLiquidazioneAttivita.VenditeImponibileSospensioneCorrente.IsNullOrZero())
                            riga += FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImponibileSospensioneCorrente!.Value.ToString("##,###,###.00"), 13) + "│";
                        else
                            riga += FunzioniStringhe.PadLeft("", 13) + "│";
                        if (!DatiLiquidazioneAttivita.VenditeImpostaSospensioneCorrente.IsNullOrZero())
                            riga += FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImpostaSospensioneCorrente!.Value.ToString("##,###,###.00"), 13) + "│";
                        else
                            riga += FunzioniStringhe.PadLeft("", 13) + "│";
                        AggiornaRiga(riga, itema);
                    }
                    // Previous-year ISC amounts: operations from an earlier document year whose
                    // tax falls due in the StampaEsercizio year.
                    if (DatiLiquidazioneAttivita.VenditeImponibileSospensionePrecedente != 0 || DatiLiquidazioneAttivita.VenditeImpostaSospensionePrecedente != 0)
                    {
                        // StampaEsercizio is written into the label itself, so the label's length
                        // depends on how many digits the year has.
                        riga = "│Operazioni effettuate nell'anno precedente ma con imposta esigibile nel " + StampaEsercizio.ToString("####") + " │";

                        if (!DatiLiquidazioneAttivita.VenditeImponibileSospensionePrecedente.IsNullOrZero())
                            riga += FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImponibileSospensionePrecedente!.Value.ToString("##,###,###.00"), 13) + "│";
                        else
                            riga += FunzioniStringhe.PadLeft("", 13) + "│";
                        if (!DatiLiquidazioneAttivita.VenditeImpostaSospensionePrecedente.IsNullOrZero())
                            riga += FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImpostaSospensionePrecedente!.Value.ToString("##,###,###.00"), 13) + "│";
                        else
                            riga += FunzioniStringhe.PadLeft("", 13) + "│";
                        AggiornaRiga(riga, itema);
                    }
                }

                // The closing border uses the same column joins as the separator under the header.
                riga = "└─────────────────────────────────────────────────────────────────────────────┴─────────────┴─────────────┘";
                AggiornaRiga(riga, itema);
            }
        }
    }
}
