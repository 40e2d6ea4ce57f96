/*
 * Prepares the figures for a periodic VAT settlement of one business activity and prints their
 * summary. LeggiPartite narrows open items to one fiscal year. It cuts out due dates and
 * collections that fall after that year's 31 December, then rebuilds each item's due-date list so
 * it still adds up to the item's amount. CtrDati rewrites the shared DatiLiquidazioneAttivita
 * totals according to AttivitaDatiAnnuali.RegimeIVA. RiepilogoIva reads those same fields to write
 * a box-drawn credit and debit table through AggiornaRiga, so whatever CtrDati has reduced or
 * zeroed is what the table shows.
 */
using Controlli;
using LibreriaContabilita.Model;
using LiquidazioneIva.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Returns a new collection with only the items whose Esercizio matches. The items are the
        /// same objects as in elencopartite, because the trimming below assigns to their
        /// properties. So every change made here is also visible through the input collection. For
        /// each item the method clears swInsoluta, drops due dates, pads the list back to Importo,
        /// trims late collections and has CalcoloTotaliScadenze recompute it.
        /// </summary>
        private ObservableCollection<Libreria.PartiteAperte.Partite> LeggiPartite(ObservableCollection<Libreria.PartiteAperte.Partite> elencopartite, int esercizio)
        {
            ObservableCollection<Libreria.PartiteAperte.Partite> ListaPartite = new ObservableCollection<Libreria.PartiteAperte.Partite>(elencopartite.Where(x => x.Esercizio == esercizio));

            // This is the year-end cut-off, 31 December of the given esercizio. Due dates and
            // collections after it are ignored, and any missing amount is dated on it.
            DateTime datafineprecedente = new DateTime(esercizio, 12, 31);
            ObservableCollection<Primanotaiva> PnIva;

            foreach (Libreria.PartiteAperte.Partite i in ListaPartite)
            {
                foreach (var ii in i.ListaScadenze)
                {
                    // Every due date starts unflagged; nothing in this method sets the flag back
                    // to true.
                    ii.swInsoluta = false;
                }



                // Due dates linked to an IdPrimaNotaInsoluto are removed. The list is replaced
                // only when at least one would be dropped, so an item with none keeps its original
                // collection instance.
                if (i.ListaScadenze.Count(x=>x.IdPrimaNotaInsoluto!=null)>0)
                    i.ListaScadenze = new ObservableCollection<Libreria.PartiteAperte.Partitescadenze>(i.ListaScadenze.Where(x => x.IdPrimaNotaInsoluto == null));

                // This runs after the previous filter, so the cut-off only sees the due dates that
                // are left. The amounts it drops come back below as one remainder dated at year
                // end.
                if (i.ListaScadenze.Count(x => x.Data > datafineprecedente) > 0)
                    i.ListaScadenze = new ObservableCollection<Libreria.PartiteAperte.Partitescadenze>(i.ListaScadenze.Where(x => x.Data <= datafineprecedente));

                // If filtering leaves no due date, one is rebuilt for the whole amount on the
                // document date. Bridator sum then equals Importo, so the remainder step below adds
                // nothing.
                if (i.ListaScadenze.Count() == 0)
                    i.ListaScadenze.Add(new Libreria.PartiteAperte.Partitescadenze { IdPartite = i.Id, Data = i.DataDocumento, Importo = (decimal)i.Importo, ListaIncassi = new ObservableCollection<Libreria.PartiteAperte.Partiteincassi>() });


                // Worked case: Importo 1000, with due dates of 400 in November and 600 in the
                // following January. The January one was dropped, the sum is 400, so a remainder
                // of 600 is added dated 31 December. A sum above Importo gives a negative
                // remainder.
                if (i.ListaScadenze.Sum(x => x.Importo) != i.Importo)
                {
                    decimal rimanenza = (decimal)i.Importo - i.ListaScadenze.Sum(x => x.Importo);
                    i.ListaScadenze.Add(new Libreria.PartiteAperte.Partitescadenze { IdPartite = i.Id, Data = datafineprecedente, Importo = rimanenza, ListaIncassi = new ObservableCollection<Libreria.PartiteAperte.Partiteincassi>() });
                }

                //cerco in prima nota iva
                PnIva = LibreriaContabilita.MovimentiContabili.ListaPNIva((int)i.IdPrimaNota);

                // This runs after the remainder step, so it also walks the added due dates, whose
                // ListaIncassi are empty. Only collections dated after the cut-off are removed.
                foreach(var ii in i.ListaScadenze)
                {
                    if (ii.ListaIncassi.Where(x => x.Data > datafineprecedente).Count() > 0)
                        ii.ListaIncassi = new ObservableCollection<Libreria.PartiteAperte.Partiteincassi>(ii.ListaIncassi.Where(x => x.Data <= datafineprecedente));
                }
                // This is called last so the totals come from the trimmed due dates and
                // collections.
                Libreria.PartiteAperte.CalcoloTotaliScadenze(i);


            }
            return ListaPartite;
        }

        /// <summary>
        /// Adjusts DatiLiquidazioneAttivita in place. First come the CEE and receipts deductions
        /// that apply to every regime. Then come the clearings for RegimeIVA "A", for any value
        /// other than "A", and for "M", and last the reverse-charge shift. A value of "M" also
        /// passes the != "A" test, so both of those blocks run for it.
        /// </summary>
        private void CtrDati(Aziendeattivita itema)
        {
            // The CEE share is taken out of the general purchase and sales figures because the
            // summary prints it on bridator own CEE lines. Without this it would be counted twice.
            DatiLiquidazioneAttivita.AcquistiImponibile = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.AcquistiImponibile, DatiLiquidazioneAttivita.AcquistiCeeImponibile);
            DatiLiquidazioneAttivita.AcquistiImposta = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.AcquistiImposta, DatiLiquidazioneAttivita.AcquistiCeeImposta);
            DatiLiquidazioneAttivita.VenditeImponibile = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.VenditeImponibile, DatiLiquidazioneAttivita.VenditeCeeImponibile);
            DatiLiquidazioneAttivita.VenditeImposta = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.VenditeImposta, DatiLiquidazioneAttivita.VenditeCeeImposta);
            // Agricultural products and member contributions are removed from the receipts VAT in
            // this order. Each has bridator own line in the summary.
            DatiLiquidazioneAttivita.CorrispettiviImposta = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.CorrispettiviImposta, DatiLiquidazioneAttivita.CorrispettiviProdottiAgricoli);
            // Example: receipts VAT 500, agricultural products 100 and member contributions 50
            // leave 350.
            DatiLiquidazioneAttivita.CorrispettiviImposta = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.CorrispettiviImposta, DatiLiquidazioneAttivita.CorrispettiviConferimentiSoci);


            // For "A", the non-deductible, pro-rata and suspension figures are cleared and the
            // agricultural sales VAT is taken out of VenditeImposta. A non-zero ForfetizzazioneIVA
            // then clears sales and receipts VAT entirely, after that subtraction has already run.
            if (AttivitaDatiAnnuali.RegimeIVA == "A")
            {
                DatiLiquidazioneAttivita.AcquistiImpostaIndetraibile = 0;
                DatiLiquidazioneAttivita.AcquistiImpostaIndetraibileOmaggio = 0;
                DatiLiquidazioneAttivita.AcquistiProrata = 0;
                DatiLiquidazioneAttivita.VenditeImposta = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.VenditeImposta, DatiLiquidazioneAttivita.VenditeProdottiAgricoli);
                DatiLiquidazioneAttivita.AcquistiImpostaSospensionePagamento = 0;
                DatiLiquidazioneAttivita.VenditeImpostaSospensioneIncasso = 0;
                if (!FunzioniNumeriche.IsNullOrZero(AttivitaDatiAnnuali.ForfetizzazioneIVA))
                {
                    DatiLiquidazioneAttivita.VenditeImposta = 0;
                    DatiLiquidazioneAttivita.VenditeImpostaOmaggio = 0;
                    DatiLiquidazioneAttivita.CorrispettiviImposta = 0;
                }
            }


            // Agricultural and member-contribution figures are kept only under "A"; every other
            // regime clears them here.
            if (AttivitaDatiAnnuali.RegimeIVA != "A")
            {
                DatiLiquidazioneAttivita.VenditeProdottiAgricoli = 0;
                DatiLiquidazioneAttivita.CorrispettiviProdottiAgricoli = 0;
                DatiLiquidazioneAttivita.AcquistiAgricolturaTerziImposta = 0;
                DatiLiquidazioneAttivita.CompensazioneVendite = 0;
                DatiLiquidazioneAttivita.CorrispettiviConferimentiSoci = 0;
            }


            // For "M" nearly every VAT figure is cleared. VenditeCeeImposta,
            // AcquistiReverseImposta, VenditeSplitPayment and the cash-VAT fields are left as they
            // are, so they still reach the summary. The CEE subtractions at the top have already
            // run, so clearing AcquistiCeeImposta here does not restore anything.
            if (AttivitaDatiAnnuali.RegimeIVA == "M")
            {
                DatiLiquidazioneAttivita.VenditeImposta = 0;
                DatiLiquidazioneAttivita.VenditeImpostaOmaggio = 0;
                DatiLiquidazioneAttivita.CorrispettiviImposta = 0;
                DatiLiquidazioneAttivita.CorrispettiviImpostaOmaggio = 0;
                DatiLiquidazioneAttivita.VenditeIvaTeorica = 0;
                DatiLiquidazioneAttivita.VenditeProdottiAgricoli = 0;
                DatiLiquidazioneAttivita.CorrispettiviProdottiAgricoli = 0;
                DatiLiquidazioneAttivita.CorrispettiviConferimentiSoci = 0;
                DatiLiquidazioneAttivita.VenditeConferimentiSoci = 0;
                DatiLiquidazioneAttivita.AcquistiProrata = 0;
                DatiLiquidazioneAttivita.AcquistiImposta = 0;
                DatiLiquidazioneAttivita.AcquistiImpostaOmaggio = 0;
                DatiLiquidazioneAttivita.AcquistiAgricolturaTerziImposta = 0;
                DatiLiquidazioneAttivita.CompensazioneVendite = 0;
                DatiLiquidazioneAttivita.AcquistiImpostaIndetraibile = 0;
                DatiLiquidazioneAttivita.AcquistiCeeImposta = 0;
                DatiLiquidazioneAttivita.AcquistiImpostaSospensionePagamento = 0;
                DatiLiquidazioneAttivita.VenditeImpostaSospensioneIncasso = 0;
            }

            if (AttivitaDatiAnnuali.RegimeIVA != "M")
            {
                if (!FunzioniNumeriche.IsNullOrZero(DatiLiquidazioneAttivita.AcquistiReverseImposta))
                {
                    //giro eventuali redercharge da acquisito a venduto
                    //se ho vendite e corrispettivi con iva inizio a giocarci lì
                    //altrimenti do fastidio alla dichiarazione
                    if (!FunzioniNumeriche.IsNullOrZero(DatiLiquidazioneAttivita.VenditeImposta))
                        DatiLiquidazioneAttivita.VenditeImposta = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.VenditeImposta, DatiLiquidazioneAttivita.AcquistiReverseImposta);
                    else
                    {
                        // Receipts VAT is used only when sales VAT is null or zero; if both are,
                        // nothing is reduced. Example: reverse charge 220, sales 0, receipts 500
                        // gives receipts 280. The amount itself stays in AcquistiReverseImposta,
                        // which RiepilogoIva prints on its own debit line.
                        if (!FunzioniNumeriche.IsNullOrZero(DatiLiquidazioneAttivita.CorrispettiviImposta))
                            DatiLiquidazioneAttivita.CorrispettiviImposta = FunzioniNumeriche.SottraiValore(DatiLiquidazioneAttivita.CorrispettiviImposta, DatiLiquidazioneAttivita.AcquistiReverseImposta);
                    }

                }
            }
        }

        /// <summary>
        /// Writes the settlement table. It prints a header, then debit lines for sales and receipts
        /// and credit lines for purchases. After those come the regime-specific and pro-rata lines,
        /// then the stored period totals and the net result. Amount lines pass the credit amount
        /// before the debit amount, matching the header's column order, while frame rows are passed
        /// as whole strings.
        /// </summary>
        private void RiepilogoIva(Aziendeattivita itema)
        {

            // This multiplier turns the non-deductible VAT into a negative credit.
            int direzionecredito = -1;
            // A pro-rata percentage equal to this value is treated as zero further down.
            int percinrenta = 100;
            CalcoloStampa = CalcoloStampa + "Riepilogo IVA " + Environment.NewLine;

            string riga = string.Empty;

            riga = "┌─────────────────────────────────────────────────────────────────────────────────┐";
            AggiornaRiga(riga, itema);
            riga = "│Riepilogo liquidazione                                                           │";
            AggiornaRiga(riga, itema);
            riga = "├──────────────────────────────────────────────────┬───────────────┬──────────────┤";
            AggiornaRiga(riga, itema);
            riga = "│Annotazione I.V.A.                                │    Credito    │    Debito    │";
            AggiornaRiga(riga, itema);
            riga = "├──────────────────────────────────────────────────┼───────────────┼──────────────┤";
            AggiornaRiga(riga, itema);
            // The sales line shows VenditeImposta less the suspended and cash-VAT shares, because
            // each of those has its own line below. Example: 1000 with 100 suspended and 50 cash
            // VAT prints 850.
            decimal? Importo = DatiLiquidazioneAttivita.VenditeImposta;
            Importo = FunzioniNumeriche.SottraiValore((decimal?)Importo, DatiLiquidazioneAttivita.VenditeImpostaSospensioneIncasso);
            Importo = FunzioniNumeriche.SottraiValore((decimal?)Importo, DatiLiquidazioneAttivita.VenditeImpostaIvaCassa); ;

            AggiornaRiga("Vendite", 0, (decimal?)Importo, itema, true, false);
            AggiornaRiga("Vendite Omaggio", 0, (decimal?)DatiLiquidazioneAttivita.VenditeImpostaOmaggio, itema, true, false);
            AggiornaRiga("Vendite CEE", 0, (decimal?)DatiLiquidazioneAttivita.VenditeCeeImposta, itema, true, false);
            AggiornaRiga("Vendite prodotti agricoli", 0, (decimal?)DatiLiquidazioneAttivita.VenditeProdottiAgricoli, itema, true, false);
            AggiornaRiga("Vendite conferimenti a soci", 0, (decimal?)DatiLiquidazioneAttivita.VenditeConferimentiSoci, itema, true, false);
            AggiornaRiga("Vendite iva per cassa", 0, (decimal?)DatiLiquidazioneAttivita.VenditeImpostaIvaCassa, itema, true, false);
            AggiornaRiga("Corrispettivi", 0, (decimal?)DatiLiquidazioneAttivita.CorrispettiviImposta, itema, true, false);
            AggiornaRiga("Corrispettivi Omaggio", 0, (decimal?)DatiLiquidazioneAttivita.CorrispettiviImpostaOmaggio, itema, true, false);
            AggiornaRiga("Corrispettivi prodotti agricoli", 0, (decimal?)DatiLiquidazioneAttivita.CorrispettiviProdottiAgricoli, itema, true, false);
            AggiornaRiga("Corrispettivi conferimenti a soci", 0, (decimal?)DatiLiquidazioneAttivita.CorrispettiviConferimentiSoci, itema, true, false);
            // Theoretical export VAT and split payment go in the credit column, unlike the other
            // sales lines.
            AggiornaRiga("Iva teorica su esportazioni", (decimal?)DatiLiquidazioneAttivita.VenditeIvaTeorica, 0, itema, true, false);
            AggiornaRiga("Split payment - scissione dei pagamenti", (decimal?)DatiLiquidazioneAttivita.VenditeSplitPayment, 0, itema, true, false);
            AggiornaRiga("Reverse-charge", 0, (decimal?)DatiLiquidazioneAttivita.AcquistiReverseImposta, itema, true, false);
            AggiornaRiga("Da Iva in sospeso", 0, (decimal?)DatiLiquidazioneAttivita.VenditeImpostaSospensioneIncasso, itema, true, false);

            // Purchases are reduced the same way, because the suspended and cash-VAT purchase
            // shares are printed on their own lines.
            Importo = DatiLiquidazioneAttivita.AcquistiImposta;
            Importo = (decimal?)FunzioniNumeriche.SottraiValore((decimal?)Importo, DatiLiquidazioneAttivita.AcquistiImpostaSospensionePagamento);
            Importo = (decimal?)FunzioniNumeriche.SottraiValore((decimal?)Importo, DatiLiquidazioneAttivita.AcquistiImpostaIvaCassa); ;
            AggiornaRiga("Acquisti", (decimal?)Importo, 0, itema, true, false);
            AggiornaRiga("Acquisti Omaggio", (decimal?)DatiLiquidazioneAttivita.AcquistiImpostaOmaggio, 0, itema, true, false);
            AggiornaRiga("Acquisti da terzi", (decimal?)DatiLiquidazioneAttivita.AcquistiAgricolturaTerziImposta, 0, itema, true, false);
            AggiornaRiga("Acquisti iva per cassa", (decimal?)DatiLiquidazioneAttivita.AcquistiImpostaIvaCassa, 0, itema, true, false);
            AggiornaRiga("Compensazione su vendite", (decimal?)DatiLiquidazioneAttivita.CompensazioneVendite, 0, itema, true, false);

            if (AttivitaDatiAnnuali.RegimeIVA == "A")
            {
                decimal importoindetraibile = 0;
                if (!FunzioniNumeriche.IsNullOrZero(DatiLiquidazioneAttivita.AcquistiImposta))
                    importoindetraibile = (decimal)DatiLiquidazioneAttivita.AcquistiImposta;

                // Under "A", the current purchase VAT and CEE purchase VAT are added and printed
                // as a negative credit. This offsets the credit shown on the Acquisti and Acquisti
                // CEE lines. Example: 300 and 20 print -320.
                importoindetraibile = (decimal)FunzioniNumeriche.AggiungiValore((decimal?)importoindetraibile, DatiLiquidazioneAttivita.AcquistiCeeImposta);
                AggiornaRiga("Iva non ammessa in detrazione", (decimal?)(importoindetraibile * -1), 0, itema, true, false);
            }


            // A null AcquistiImpostaIndetraibile stays null after the multiplication; otherwise,
            // for example, 40 prints as a credit of -40.
            AggiornaRiga("Iva indetraibile", (decimal?)DatiLiquidazioneAttivita.AcquistiImpostaIndetraibile * direzionecredito, 0, itema, true, false);
            AggiornaRiga("Acquisti CEE", (decimal?)DatiLiquidazioneAttivita.AcquistiCeeImposta, 0, itema, true, false);
            AggiornaRiga("Da Iva in sospeso (Acquisto)", (decimal?)DatiLiquidazioneAttivita.AcquistiImpostaSospensionePagamento, 0, itema, true, false);
            if (!FunzioniNumeriche.IsNullOrZero(DatiLiquidazioneAttivita.AcquistiProrata))
            {
                decimal? percprorara = AttivitaDatiAnnuali.ProRata;
                // A ProRata of exactly 100 gives a zero amount, though the label still shows
                // 100.00. Example: AcquistiProrata 1000 at 30 gives 1000 × 30 / 100 = 300.00,
                // rounded to two decimals.
                if (percprorara == percinrenta)
                    percprorara = 0;
                decimal impprorata = FunzioniNumeriche.Arrotonda((decimal)(DatiLiquidazioneAttivita.AcquistiProrata * percprorara) / 100, 2);

                AggiornaRiga("Pro rata " + AttivitaDatiAnnuali.ProRata.Value.ToString("###.00") + "% su " + DatiLiquidazioneAttivita.AcquistiProrata.Value.ToString("##,###,###.00"), impprorata, 0, itema, true, true);
            }

            riga = "├──────────────────────────────────────────────────┼───────────────┼──────────────┤";
            AggiornaRiga(riga, itema);
            // The totals are printed from TotaleCredito and TotaleDebito as stored; they are not
            // summed here from the lines above.
            AggiornaRiga("Totale periodico", DatiLiquidazioneAttivita.TotaleCredito, DatiLiquidazioneAttivita.TotaleDebito, itema, false, false);
            riga = "├──────────────────────────────────────────────────┼───────────────┼──────────────┤";
            AggiornaRiga(riga, itema);
            //calcolo debito oppure credito del periodo

            decimal DebitodelPeriodo = 0;
            DebitodelPeriodo = (decimal)FunzioniNumeriche.AggiungiValore(DebitodelPeriodo, DatiLiquidazioneAttivita.TotaleDebito);
            DebitodelPeriodo = (decimal)FunzioniNumeriche.SottraiValore(DebitodelPeriodo, DatiLiquidazioneAttivita.TotaleCredito);

            // The net is debit minus credit. Only a positive net is a debit, so a balanced period
            // prints as a credit of 0. Example: debit 1500 and credit 2000 give -500, printed as
            // Credito periodo 500.
            if (DebitodelPeriodo > 0)
            {
                AggiornaRiga("Debito periodo", 0, DebitodelPeriodo, itema, false, false);
            }
            else
            {
                AggiornaRiga("Credito periodo", Math.Abs(DebitodelPeriodo), 0, itema, false, false);
            }
        }
    }
}
