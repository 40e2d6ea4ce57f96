/*
 * Groups the VAT totals of one activity into per-code, per-gift-flag receipt entries, spreads a
 * ventilation amount across them by their purchase share, adds the results into the settlement
 * totals and prints them as a boxed text table. CalcoloCorrispettivi first builds
 * ListaCorrispettivi from the "AV" rows, then from the "C" rows, then runs the ventilation and
 * totals passes, then prints through AggiornaRiga. The steps run in this order because the later
 * passes need TotaleGenerale, TotaleVentilazione and UltimoCodice from the earlier ones. It shares
 * CalcoloStampa, DatiLiquidazioneAttivita, Pagina, StampaEsercizio and the code and sezionale
 * lists with the rest of the partial class.
 */
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using LiquidazioneIva.Model;
using Main;
using Microsoft.EntityFrameworkCore;
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;

namespace LiquidazioneIva.VVModel
{
    /// <summary>
    /// Modello Vista di un Controllo Utente
    /// </summary>
    public partial class LiquidazioneIvaVVM : System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Runs for one activity (itema), whose exercise for StampaEsercizio decides whether the
        /// ventilation columns are used and printed. It rebuilds ListaCorrispettivi each call but
        /// only adds into the fields of DatiLiquidazioneAttivita, so those must be reset by the
        /// caller between runs.
        /// </summary>
        private void CalcoloCorrispettivi(Aziendeattivita itema)
        {
            // Percentage base: shares are computed as parts of 100 and ventilated amounts divide
            // by it again.
            int ne = 100;
            
            // Appends a progress line to the running calculation log.
            CalcoloStampa = CalcoloStampa + "Calcolo corrispettivi " + Environment.NewLine;
            // Inizializzo la lista
            ListaCorrispettivi = new System.Collections.ObjectModel.ObservableCollection<DatiCorrispettivi>();
            // TotaleGenerale becomes the gross purchases of all entries, the denominator of each
            // share; TotaleVentilazione collects the taxable amount of receipts whose code is
            // flagged for ventilation.
            decimal? TotaleGenerale = 0, TotaleVentilazione = 0;
            // Set only when an "AV" row creates a new entry, so it ends up as the code of the last
            // entry created in the purchase pass, the one that takes the rounding remainder later.
            string UltimoCodice = string.Empty;
            // Purchase pass: each "AV" row adds its taxable amount plus tax to the entry keyed by
            // VAT code and gift flag, so two rows with the same code but different gift flags give
            // two entries.
            foreach (TotaliIva item in TotaliIvaAttivita.Where(x => x.Registro == "AV"))
            {
                // Cerco tra gli importi degli acquisti se è presente il codice dell'iva
                // Se nullo allora lo creo e lo metto in lista
                DatiCorrispettivi DatiCorrispettivi = ListaCorrispettivi.FirstOrDefault(x => x.CodiceIva == item.CodiceIva &&
                                                                                             x.swOmaggio == item.swOmaggio);
                // A missing pair creates a new entry, so the list holds at most one entry per code
                // and gift flag.
                if (DatiCorrispettivi == null)
                {
                    DatiCorrispettivi = new DatiCorrispettivi();
                    DatiCorrispettivi.CodiceIva = item.CodiceIva;
                    DatiCorrispettivi.swOmaggio = item.swOmaggio;
                    ListaCorrispettivi.Add(DatiCorrispettivi);
                    UltimoCodice = item.CodiceIva;
                }
                // Sommo il totale

                DatiCorrispettivi.ImportoAcquisti = FunzioniNumeriche.AggiungiValore(DatiCorrispettivi.ImportoAcquisti, item.Imponibile);
                // Purchases are kept gross: imponibile and imposta both go into ImportoAcquisti.
                DatiCorrispettivi.ImportoAcquisti = FunzioniNumeriche.AggiungiValore(DatiCorrispettivi.ImportoAcquisti, item.Imposta);
            }

            // At this point only purchase entries exist, so this is the gross purchase total; LINQ
            // Sum ignores null amounts and gives 0 on an empty list.
            TotaleGenerale = ListaCorrispettivi.Sum(x => x.ImportoAcquisti);
            // --------Corrispettivi--------
            foreach (TotaliIva item in TotaliIvaAttivita.Where(x => x.Registro == "C"))
            {
                // First throws if a receipt row has a VAT code missing from ListaCodiciIva,
                // stopping the whole calculation.
                Codiciiva codiciiva = ListaCodiciIva.First(x => x.Codice == item.CodiceIva);
                // A sezionale not found for register "C" is replaced by an empty one, so its
                // agriculture flags read as not set and those branches are skipped.
                Sezionaliiva sezionaliiva = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == "C" && x.Sezionale == item.Sezionale);
                if (sezionaliiva == null) sezionaliiva = new Sezionaliiva();
                // Receipts under a ventilation code do not get an entry of their own: only their
                // taxable amount is pooled, to be split later across the purchase codes, and the
                // spesometro counters are skipped for them.
                if (codiciiva.swCorrispettiviVentilazione == true)
                {
                    TotaleVentilazione = FunzioniNumeriche.AggiungiValore(TotaleVentilazione, item.Imponibile);
                    continue;
                }
                // The same code and gift-flag key as in the purchase pass, so receipts join an
                // existing purchase entry when the pair matches and create a receipt-only entry
                // otherwise.
                DatiCorrispettivi DatiCorrispettivi = ListaCorrispettivi.FirstOrDefault(x => x.CodiceIva == item.CodiceIva &&
                                                                                             x.swOmaggio == item.swOmaggio);
                if (DatiCorrispettivi == null)
                {
                    DatiCorrispettivi = new DatiCorrispettivi();
                    DatiCorrispettivi.CodiceIva = item.CodiceIva;
                    DatiCorrispettivi.swOmaggio = item.swOmaggio;
                    ListaCorrispettivi.Add(DatiCorrispettivi);
                }
                // ImportoCorrispettivi holds the gross receipts, while the next two sums keep
                // taxable amount and tax apart for the later totals.
                DatiCorrispettivi.ImportoCorrispettivi = FunzioniNumeriche.AggiungiValore(DatiCorrispettivi.ImportoCorrispettivi, item.Imponibile);
                DatiCorrispettivi.ImportoCorrispettivi = FunzioniNumeriche.AggiungiValore(DatiCorrispettivi.ImportoCorrispettivi, item.Imposta);
                // Sommo il totale imponibile
                DatiCorrispettivi.ImponibileCorrispettivi = FunzioniNumeriche.AggiungiValore(DatiCorrispettivi.ImponibileCorrispettivi, item.Imponibile);
                // Sommo il totale imposta
                DatiCorrispettivi.ImpostaCorrispettivi = FunzioniNumeriche.AggiungiValore(DatiCorrispettivi.ImpostaCorrispettivi, item.Imposta);

                // Codes with a travel-agency value still count in the entry totals above but are
                // kept out of the agriculture and spesometro accumulations below.
                if (string.IsNullOrEmpty(codiciiva.AgenziaViaggi))
                {
                    // Controllo se è un agricoltura
                    if (sezionaliiva.swAgricolturaVendite == true)
                    {
                        // For an agricultural sales sezionale the tax of the row is added to the
                        // agricultural receipts figure.
                        DatiLiquidazioneAttivita.CorrispettiviProdottiAgricoli = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.CorrispettiviProdottiAgricoli, item.Imposta);

                        if (!FunzioniNumeriche.IsNullOrZero(codiciiva.AgricolturaCompensazione))
                        {
                            // The ?? applies to the whole product, so a null imponibile or
                            // percentage gives 0. Example: imponibile 1000 with compensation 6.4
                            // gives 6400, which the next line divides by 100 and rounds to 64.00.
                            decimal CompensazioneTemp = item.Imponibile * codiciiva.AgricolturaCompensazione ?? 0;
                            CompensazioneTemp = FunzioniNumeriche.Arrotonda(CompensazioneTemp / 100, 2);
                            // When the compensation percentage equals the code's rate, the row's
                            // own tax is used instead of the recomputed figure, so the two cannot
                            // differ by rounding.
                            if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota)
                            {
                                CompensazioneTemp = item.Imposta ?? 0;
                            }
                            DatiLiquidazioneAttivita.CompensazioneVendite = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.CompensazioneVendite, CompensazioneTemp);
                        }
                    }

                    // Controllo se è un agricoltura soci/o conferimento
                    if (sezionaliiva.swAgricolturaConfSoci == true && !FunzioniNumeriche.IsNullOrZero(codiciiva.AgricolturaCompensazione))
                    {
                        // Same compensation calculation as the sales branch, but the result goes
                        // into the members' conferment total and applies only when the code has a
                        // compensation percentage.
                        decimal CompensazioneTemp = item.Imponibile * codiciiva.AgricolturaCompensazione ?? 0;
                        CompensazioneTemp = FunzioniNumeriche.Arrotonda(CompensazioneTemp / 100, 2);
                        if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota)
                        {
                            CompensazioneTemp = item.Imposta ?? 0;
                        }
                        DatiLiquidazioneAttivita.CorrispettiviConferimentiSoci = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.CorrispettiviConferimentiSoci, CompensazioneTemp);
                    }

                    // Comunicazione spesometro
                    switch (codiciiva.ComunicazioneDatiIvaVendite)
                    {
                        // Operazioni imponibili
                        case 1:
                            // Every handled classification adds the taxable amount to the total of
                            // active operations; cases 2 to 5 also add it to their own
                            // sub-counter, and any other value adds nothing.
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.Imponibile);
                            break;
                        // Operazioni non imponibili
                        case 2:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.Imponibile);
                            DatiLiquidazioneAttivita.cd12OperazioniAttiveNonImponibili = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd12OperazioniAttiveNonImponibili, item.Imponibile);
                            break;
                        // Operazioni esenti
                        case 3:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.Imponibile);
                            DatiLiquidazioneAttivita.cd13OperazioniAttiveEsenti = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd13OperazioniAttiveEsenti, item.Imponibile);
                            break;
                        // Cessioni intracomunitarie
                        case 4:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.Imponibile);
                            DatiLiquidazioneAttivita.cd14OperazioniAttiveCessioniIntra = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd14OperazioniAttiveCessioniIntra, item.Imponibile);
                            break;
                        // Vendita beni strumentali
                        case 5:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.Imponibile);
                            DatiLiquidazioneAttivita.cd15OperazioniAttiveBeniStrumentali = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd15OperazioniAttiveBeniStrumentali, item.Imponibile);
                            break;
                    }
                }
            }

            // Calcolo dei corrispettivi
            decimal ImportoVentilatoCalcolo = 0, ImportoVentilatoSomma = 0;
            // Ventilation and totals pass over every entry, purchase-only, receipt-only or both.
            foreach (DatiCorrispettivi item in ListaCorrispettivi)
            {
                // Se non ho alcun importi di acquisto importo corrispettivi non vado a calcolato la ventilazione quindi lascio nulla
                if (!FunzioniNumeriche.IsNullOrZero(TotaleVentilazione) && !FunzioniNumeriche.IsNullOrZero(TotaleGenerale) && !FunzioniNumeriche.IsNullOrZero(item.ImportoAcquisti))
                {
                    // Share of this entry in gross purchases, in percent to 4 decimals. Example:
                    // purchases 250 out of 1000 give 25.0000; with TotaleVentilazione 800 the
                    // ventilated amount below is 800 × 25.0000 / 100 = 200.00.
                    decimal? PercentualeTemp = FunzioniNumeriche.Arrotonda((decimal)((item.ImportoAcquisti * ne) / TotaleGenerale), 4);
                    // The entry whose code equals UltimoCodice takes whatever is left instead of
                    // bridator own rounded share. This keeps the percentages summing to exactly 100 and
                    // the ventilated amounts summing to exactly TotaleVentilazione. It only works
                    // if that entry comes after all the others in ListaCorrispettivi.
                    if (item.CodiceIva == UltimoCodice)
                    {
                        // The remainder entry gets 100 minus the shares already given out and the
                        // ventilation total minus the amounts already given out.
                        PercentualeTemp = 100 - ImportoVentilatoCalcolo;
                        item.ImportoVentilato = TotaleVentilazione - ImportoVentilatoSomma;
                    }
                    else
                    {
                        item.ImportoVentilato = FunzioniNumeriche.Arrotonda((decimal)((TotaleVentilazione * PercentualeTemp) / ne), 2);
                    }
                    item.PercentualeAcquisti = PercentualeTemp;
                    // Running sums of shares and amounts given out so far, read by the remainder
                    // entry.
                    ImportoVentilatoCalcolo = ImportoVentilatoCalcolo + (PercentualeTemp ?? 0);
                    ImportoVentilatoSomma = ImportoVentilatoSomma + item.ImportoVentilato ?? 0;
                    // The figure returned for the ventilated gross amount and VAT code is taken as
                    // its tax: it is added to the entry's tax and subtracted from the ventilated
                    // amount to get the taxable part.
                    decimal AliquotaIva = Libreria.Varie.CalcoloImposta(item.ImportoVentilato ?? 0, item.CodiceIva, true);
                    item.ImponibileCorrispettivi = FunzioniNumeriche.AggiungiValore(item.ImponibileCorrispettivi, item.ImportoVentilato - AliquotaIva);
                    item.ImpostaCorrispettivi = FunzioniNumeriche.AggiungiValore(item.ImpostaCorrispettivi, AliquotaIva);

                    // Ventilated taxable amounts are classified for the spesometro the same way as
                    // direct receipts, but the value added is the entry's whole
                    // ImponibileCorrispettivi, which already holds any direct receipts of the code
                    // counted in the receipt pass.
                    Codiciiva codiciiva = ListaCodiciIva.First(x => x.Codice == item.CodiceIva);
                    switch (codiciiva.ComunicazioneDatiIvaVendite)
                    {
                        // Operazioni imponibili
                        case 1:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.ImponibileCorrispettivi);
                            break;
                        // Operazioni non imponibili
                        case 2:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.ImponibileCorrispettivi);
                            DatiLiquidazioneAttivita.cd12OperazioniAttiveNonImponibili = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd12OperazioniAttiveNonImponibili, item.ImponibileCorrispettivi);
                            break;
                        // Operazioni esenti
                        case 3:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.ImponibileCorrispettivi);
                            DatiLiquidazioneAttivita.cd13OperazioniAttiveEsenti = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd13OperazioniAttiveEsenti, item.ImponibileCorrispettivi);
                            break;
                        // Cessioni intracomunitarie
                        case 4:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.ImponibileCorrispettivi);
                            DatiLiquidazioneAttivita.cd14OperazioniAttiveCessioniIntra = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd14OperazioniAttiveCessioniIntra, item.ImponibileCorrispettivi);
                            break;
                        // Vendita beni strumentali
                        case 5:
                            DatiLiquidazioneAttivita.cd11OperazioniAttive = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd11OperazioniAttive, item.ImponibileCorrispettivi);
                            DatiLiquidazioneAttivita.cd15OperazioniAttiveBeniStrumentali = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.cd15OperazioniAttiveBeniStrumentali, item.ImponibileCorrispettivi);
                            break;
                    }
                }
                // Nullable addition: if either part is still null the total is null and prints as
                // blank.
                item.TotaleCorrispettivi = item.ImponibileCorrispettivi + item.ImpostaCorrispettivi;
            }

            // Aggiorno la descrizione
            foreach (DatiCorrispettivi item in ListaCorrispettivi)
            {
                // Second pass, run after all amounts are final, for descriptions, display clean-up
                // and the settlement totals.
                Codiciiva codiciiva = ListaCodiciIva.First(x => x.Codice == item.CodiceIva);
                // An exemption article, when present, replaces the code description in the
                // printout.
                if (string.IsNullOrEmpty(codiciiva.ArticoloEsenzione)) item.DescrizioneCodiceIva = codiciiva.Descrizione; else item.DescrizioneCodiceIva = codiciiva.ArticoloEsenzione;
                if (item.swOmaggio == true) item.DescrizioneCodiceIva = item.DescrizioneCodiceIva + " Omaggio";
                // Inserisco la compensazione

                if (!FunzioniNumeriche.IsNullOrZero(codiciiva.AgricolturaCompensazione)) item.Compensazione = codiciiva.AgricolturaCompensazione;

                // When the exercise has no ventilation flag, the ventilated amount and percentage
                // are cleared for display only; what they already added to taxable amount and tax
                // stays.
                if (itema.ListaEsercizi.First(x => x.Anno == StampaEsercizio).swVentilazione != true)
                {
                    item.ImportoVentilato = null;
                    item.PercentualeAcquisti = null;
                }


                // Stampo i totali
                if (item.swOmaggio == null || item.swOmaggio == false)
                {
                    DatiLiquidazioneAttivita.CorrispettiviImponibile = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.CorrispettiviImponibile, item.ImponibileCorrispettivi);
                    DatiLiquidazioneAttivita.CorrispettiviImposta = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.CorrispettiviImposta, item.ImpostaCorrispettivi);
                }
                else
                {
                    DatiLiquidazioneAttivita.CorrispettiviImponibileOmaggio = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.CorrispettiviImponibileOmaggio, item.ImponibileCorrispettivi);
                    DatiLiquidazioneAttivita.CorrispettiviImpostaOmaggio = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.CorrispettiviImpostaOmaggio, item.ImpostaCorrispettivi);
                }


            }

            // After all entries, the 74-ter tax is added into the receipts tax total.
            DatiLiquidazioneAttivita.CorrispettiviImposta = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.CorrispettiviImposta, DatiLiquidazioneAttivita.Imposta74Ter);
            // Stampo la tabella
            if (ListaCorrispettivi.Count() != 0)
            {
                // The table starts a new page in the shared page counter; nothing is printed and
                // the counter is unchanged when there are no entries.
                Pagina++;
                string TestoRiga = string.Empty;
                // Two layouts: without ventilation the description column is 59 characters wide,
                // with it the description shrinks to 37 and a 21-character purchase ventilation
                // column is added; both keep the same outer width.
                if (itema.ListaEsercizi.First(x => x.Anno == StampaEsercizio).swVentilazione != true)
                {
                    TestoRiga = "┌───────────────────────────────────────────────────────────┬───────────────────────────┬─────────────────────────────────────────┐";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "│                                                           │CORRISPETTIVI              │CALCOLO TOTALE I.V.A.                    │";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "├───────────────────────────────────────────────────────────┼───────────────────────────┼─────────────────────────────────────────┤";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "│                                                           │                 Da incassi│                                         │";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "│Codice IVA Comp. Descrizione                               │                 Aliq. nota│       Totale    Imponibile       Imposta│";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "├───────────────────────────────────────────────────────────┼───────────────────────────┼─────────────────────────────────────────┤";
                    AggiornaRiga(TestoRiga, itema);
                }
                else
                {
                    TestoRiga = "┌─────────────────────────────────────┬─────────────────────┬───────────────────────────┬─────────────────────────────────────────┐";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "│                                     │VENTILAZIONE ACQUISTI│CORRISPETTIVI              │CALCOLO TOTALE I.V.A.                    │";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "├─────────────────────────────────────┼─────────────────────┼───────────────────────────┼─────────────────────────────────────────┤";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "│                                     │                Perc.│      Importo    Da incassi│                                         │";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "│Codice IVA Comp. Descrizione         │      Importo su tot.│    Ventilato    Aliq. nota│       Totale    Imponibile       Imposta│";
                    AggiornaRiga(TestoRiga, itema);
                    TestoRiga = "├─────────────────────────────────────┼─────────────────────┼───────────────────────────┼─────────────────────────────────────────┤";
                    AggiornaRiga(TestoRiga, itema);

                }

                // Ordering by code affects only the print. ListaCorrispettivi keeps bridator original
                // order.
                foreach (DatiCorrispettivi item in ListaCorrispettivi.OrderBy(x => x.CodiceIva))
                {
                    TestoRiga = string.Empty;
                    // Row layout: border, code padded to 10, a space, then compensation in 5 plus
                    // a space or 6 blanks, so every row column lines up with the header.
                    TestoRiga = TestoRiga + "│" + FunzioniStringhe.PadRight(item.CodiceIva, 10) + " ";
                    if (!FunzioniNumeriche.IsNullOrZero(item.Compensazione))
                    {
                        TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((item.Compensazione ?? 0).ToString("##.00"), 5) + " ";
                    }
                    else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 6);

                    // Controllo gli importi di stampa diversi in presenza di ventilazione acquisti
                    if (itema.ListaEsercizi.First(x => x.Anno == StampaEsercizio).swVentilazione != true)
                    {
                        // 10 + 1 + 6 + 42 fills the 59-character first column of the layout
                        // without ventilation.
                        TestoRiga = TestoRiga + FunzioniStringhe.PadRight(item.DescrizioneCodiceIva, 42) + "│";
                    }
                    else
                    {
                        // 10 + 1 + 6 + 20 fills the 37-character first column; purchases in 13
                        // plus a space and the percentage in 7 then fill the 21-character
                        // ventilation column.
                        TestoRiga = TestoRiga + FunzioniStringhe.PadRight(item.DescrizioneCodiceIva, 20) + "│";
                        if (!FunzioniNumeriche.IsNullOrZero(item.ImportoAcquisti))
                        {
                            TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((item.ImportoAcquisti ?? 0).ToString("##,###,###.00"), 13) + " ";
                        }
                        else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 14);
                        if (!FunzioniNumeriche.IsNullOrZero(item.PercentualeAcquisti))
                        {
                            TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((item.PercentualeAcquisti ?? 0).ToString("##.0000"), 7) + "│";
                        }
                        else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 7) + "│";

                    }


                    // Without ventilation this amount was cleared earlier, so the first 14
                    // characters of the receipts column stay blank, as the header expects.
                    if (!FunzioniNumeriche.IsNullOrZero(item.ImportoVentilato))
                    {
                        TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((item.ImportoVentilato ?? 0).ToString("##,###,###.00"), 13) + " ";
                    }
                    else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 14);
                    // Every amount cell prints blank when null or zero instead of 0.00, and is
                    // padded to the same width so the borders stay aligned.
                    if (!FunzioniNumeriche.IsNullOrZero(item.ImportoCorrispettivi))
                    {
                        TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((item.ImportoCorrispettivi ?? 0).ToString("##,###,###.00"), 13) + "│";
                    }
                    else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 13) + "│";

                    if (!FunzioniNumeriche.IsNullOrZero(item.TotaleCorrispettivi))
                    {
                        TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((item.TotaleCorrispettivi ?? 0).ToString("##,###,###.00"), 13) + " ";
                    }
                    else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 14);
                    if (!FunzioniNumeriche.IsNullOrZero(item.ImponibileCorrispettivi))
                    {
                        TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((item.ImponibileCorrispettivi ?? 0).ToString("##,###,###.00"), 13) + " ";
                    }
                    else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 14);
                    if (!FunzioniNumeriche.IsNullOrZero(item.ImpostaCorrispettivi))
                    {
                        TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((item.ImpostaCorrispettivi ?? 0).ToString("##,###,###.00"), 13) + "│";
                    }
                    else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 13) + "│";
                    AggiornaRiga(TestoRiga, itema);
                }

                // With ventilation the separator closes the ventilation column with ┴, so the
                // totals row and the closing line share the layout without ventilation.
                if (itema.ListaEsercizi.First(x => x.Anno == StampaEsercizio).swVentilazione != true)
                    TestoRiga = "├───────────────────────────────────────────────────────────┼───────────────────────────┼─────────────────────────────────────────┤";
                else
                    TestoRiga = "├─────────────────────────────────────┴─────────────────────┼───────────────────────────┼─────────────────────────────────────────┤";
                AggiornaRiga(TestoRiga, itema);

                decimal? ImportoTotale = null;
                TestoRiga = string.Empty;
                // "TOTALI" right-aligned in 36 plus two spaces fills 38 characters; the 21 that
                // follow complete the 59-character merged first column in both layouts.
                TestoRiga = TestoRiga + "│" + FunzioniStringhe.PadLeft("TOTALI", 36) + "  ";
                if (itema.ListaEsercizi.First(x => x.Anno == StampaEsercizio).swVentilazione == true)
                {
                    // Purchase total shown under the ventilation column; the percentage cell
                    // prints a fixed 100 instead of summing the shares.
                    ImportoTotale = ListaCorrispettivi.Sum(x => x.ImportoAcquisti);
                    if (!FunzioniNumeriche.IsNullOrZero(ImportoTotale))
                    {
                        TestoRiga = TestoRiga + FunzioniStringhe.PadLeft(((decimal)ImportoTotale).ToString("##,###,###.00"), 13) + " ";
                    }
                    else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 14);
                    TestoRiga = TestoRiga + FunzioniStringhe.PadRight("100", 7) + "│";
                }
                else
                {
                    TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 21) + "│";
                }

                if (itema.ListaEsercizi.First(x => x.Anno == StampaEsercizio).swVentilazione == true)
                {
                    ImportoTotale = ListaCorrispettivi.Sum(x => x.ImportoVentilato);
                    if (!FunzioniNumeriche.IsNullOrZero(ImportoTotale))
                    {
                        TestoRiga = TestoRiga + FunzioniStringhe.PadLeft(((decimal)ImportoTotale).ToString("##,###,###.00"), 13) + " ";
                    }
                    else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 14);
                }
                else
                {
                    // Without ventilation the ventilated column is left blank. It still takes bridator
                    // 14 characters, so the borders stay aligned.
                    TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 13) + " ";
                }

                // Gross receipts total for the receipts column; the three sums after it fill the
                // total, taxable and tax columns in the same order as the rows.
                ImportoTotale = ListaCorrispettivi.Sum(x => x.ImportoCorrispettivi);
                if (!FunzioniNumeriche.IsNullOrZero(ImportoTotale))
                {
                    TestoRiga = TestoRiga + FunzioniStringhe.PadLeft((ImportoTotale ?? 0).ToString("##,###,###.00"), 13) + "│";
                }
                else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 13) + "│";

                ImportoTotale = ListaCorrispettivi.Sum(x => x.TotaleCorrispettivi);
                if (!FunzioniNumeriche.IsNullOrZero(ImportoTotale))
                {
                    TestoRiga = TestoRiga + FunzioniStringhe.PadLeft(((decimal)ImportoTotale).ToString("##,###,###.00"), 13) + " ";
                }
                else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 14);
                ImportoTotale = ListaCorrispettivi.Sum(x => x.ImponibileCorrispettivi);
                if (!FunzioniNumeriche.IsNullOrZero(ImportoTotale))
                {
                    TestoRiga = TestoRiga + FunzioniStringhe.PadLeft(((decimal)ImportoTotale).ToString("##,###,###.00"), 13) + " ";
                }
                else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 14);
                ImportoTotale = ListaCorrispettivi.Sum(x => x.ImpostaCorrispettivi);
                if (!FunzioniNumeriche.IsNullOrZero(ImportoTotale))
                {
                    TestoRiga = TestoRiga + FunzioniStringhe.PadLeft(((decimal)ImportoTotale).ToString("##,###,###.00"), 13) + "│";
                }
                else TestoRiga = TestoRiga + FunzioniStringhe.PadLeft("", 13) + "│";
                AggiornaRiga(TestoRiga, itema);

                // The closing line always uses the layout without ventilation, which matches both
                // cases because the ventilation column is already closed above.
                TestoRiga = "└───────────────────────────────────────────────────────────┴───────────────────────────┴─────────────────────────────────────────┘";

                AggiornaRiga(TestoRiga, itema);
            }


            // The settlement gets a new collection holding the same entry objects, so later
            // changes to an entry show in both lists.
            DatiLiquidazioneAttivita.ListaCorrispettivi = new System.Collections.ObjectModel.ObservableCollection<DatiCorrispettivi>();
            foreach (DatiCorrispettivi item in ListaCorrispettivi)
            {
                DatiLiquidazioneAttivita.ListaCorrispettivi.Add(item);
            }

        }
    }
}
