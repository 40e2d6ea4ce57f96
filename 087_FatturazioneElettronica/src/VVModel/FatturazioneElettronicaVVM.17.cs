/*
 * Runs a series of consistency checks on the first body of an electronic invoice and reports
 * whether all of them passed. Two overloads do the same work, one for each schema type set
 * (ClasseFE121 and ClasseFE122). The checks cover the document date and linked-invoice dates, how
 * the VAT rate and Natura are paired on lines and on the first pension-fund contribution entry,
 * and the withholding data. They also recompute each line total from its discounted unit price and
 * quantity, group the summary rows by rate, nature and gift flag, and check each group's taxable
 * amount and each row's tax. A failed check shows an error MessageBox and clears the result, but
 * checking goes on, so every error found is reported before the method returns false.
 */
using System;
using System.Windows;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using FatturazioneElettronica.Model;


namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Reads only FatturaElettronicaBody[0] and loops over DettaglioLinee and DatiRiepilogo
        /// with no null guard, so the body, DatiBeniServizi and both collections must be present.
        /// DatiFattureCollegate and DatiCassaPrevidenziale are optional and checked for null first.
        /// </summary>
        private bool ControlliSDI(ClasseFE121.FatturaElettronicaType fe)
        {
            // Number of decimal places used to round a percentage discount or surcharge amount
            // before it is applied to the running unit price. It is cast to int where it is
            // passed.
            decimal decimali = 8;
            // Starts true and is only ever set to false, so the return value is true only if no
            // check failed.
            bool swRitorno = true;
            string NumeroDoc = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
            DateTime DataFatt = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
            string Appo1 = string.Empty;

            // The comparison is against the current date and time. If the document date has no
            // time part, a date of today is earlier than Now and passes, so only a later day is
            // rejected.
            if (DataFatt > DateTime.Now)
            {
                Appo1 = "Errore 00403 - data documento successiva alla data odierna " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swRitorno = false;
            }
            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate != null)
            {
                foreach (ClasseFE121.DatiDocumentiCorrelatiType appoDati in fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate)
                {
                    // A linked invoice is checked only when bridator date is specified, and it must not
                    // be later than the document date. Entries with the same date pass.
                    if (appoDati.DataSpecified && appoDati.Data>DataFatt)
                    {
                        Appo1 = "Errore 00418 - Data fattura collegata maggiore data documento" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                        MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        swRitorno = false;
                    }

                }
            }
            // Only the first contribution entry is checked for the rate and Natura pairing, even
            // when more entries exist.
            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
            {
                // This test and the next one are complementary: a zero rate needs a Natura, and a
                // non-zero rate must not have one. So each entry can trigger at most one of 00413
                // and 00414.
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == 0M && !fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified)
                {
                    Appo1 = "Errore 00413 - Cassa Previdenza - Natura non presente a fronte di aliquota Iva pari a zero" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0M && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified )
                {
                    Appo1 = "Errore 00414 - Cassa Previdenza - Natura presente a fronte di aliquota Iva diversa da zero" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
            }

            // Each line goes through the same pairing rule as the contribution entry, then the
            // withholding check, then the recomputation of its total. One line can raise several
            // errors.
            foreach (ClasseFE121.DettaglioLineeType appoDatiLinea in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {
                if (appoDatiLinea.AliquotaIVA == 0M && !appoDatiLinea.NaturaSpecified)
                {
                    Appo1 = "Errore 00400 - Natura non presente a fronte di aliquota Iva pari a zero" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
                if (appoDatiLinea.AliquotaIVA != 0M && appoDatiLinea.NaturaSpecified )
                {
                    Appo1 = "Errore 00401 - Natura presente a fronte di aliquota Iva diversa da zero" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
                // A line marked for withholding is accepted only if the document-level
                // DatiRitenuta exists. The content of DatiRitenuta is not checked here.
                if (appoDatiLinea.RitenutaSpecified && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta ==null)
                {
                    Appo1 = "Errore 00411 - <DatiRitenuta> non presente a fronte di un dettaglio <Ritenuta> uguale a SI " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }

                // The expected total starts from the unit price. Each discount or surcharge is
                // applied in order to the running value, so percentages compound. Example: price
                // 100 with SC 10% gives 90, then SC 5% gives 90 - 4.5 = 85.5.
                decimal appoiPrezzoUnitario = appoDatiLinea.PrezzoUnitario;
                if (appoDatiLinea.ScontoMaggiorazione != null)
                {
                    foreach (ClasseFE121.ScontoMaggiorazioneType appoSM in appoDatiLinea.ScontoMaggiorazione)
                    {
                        // When Percentuale is non-zero it is used and Importo is ignored. Math.Abs
                        // drops the sign of both, so only Tipo decides whether the price goes down
                        // (SC) or up (MG).
                        switch (appoSM.Tipo)
                        {
                            case ClasseFE121.TipoScontoMaggiorazioneType.SC:
                                // The percentage amount is rounded to 8 decimals before it is
                                // subtracted. Example: 33.33 at 10% gives exactly 3.333, leaving
                                // 29.997.
                                if (appoSM.Percentuale != 0)
                                    appoiPrezzoUnitario = appoiPrezzoUnitario - FunzioniNumeriche.Arrotonda(appoiPrezzoUnitario * Math.Abs(appoSM.Percentuale / 100), (int)decimali);
                                else
                                    appoiPrezzoUnitario = appoiPrezzoUnitario - (Math.Abs(appoSM.Importo));
                                break;
                            case ClasseFE121.TipoScontoMaggiorazioneType.MG:
                                if (appoSM.Percentuale != 0)
                                    appoiPrezzoUnitario = appoiPrezzoUnitario + FunzioniNumeriche.Arrotonda(appoiPrezzoUnitario * Math.Abs(appoSM.Percentuale / 100), (int)decimali);
                                else
                                    appoiPrezzoUnitario = appoiPrezzoUnitario + (Math.Abs(appoSM.Importo));
                                break;
                            // Any other Tipo value leaves the running price unchanged.
                            default:
                                break;
                        }

                    }
                }
                // A quantity of zero counts as 1, so a line with no quantity is compared using bridator
                // discounted unit price alone.
                decimal appoqta = appoDatiLinea.Quantita;
                if (appoDatiLinea.Quantita == 0M)
                    appoqta = 1;
                // Example: a discounted price of 85.5 with a quantity of 2 gives an expected total
                // of 171.
                appoiPrezzoUnitario = appoiPrezzoUnitario * appoqta;
                // The tolerance is strictly more than 0.01. With an expected 171, a PrezzoTotale
                // of 171.01 passes and 171.02 fails.
                if (Math.Abs(appoiPrezzoUnitario - appoDatiLinea.PrezzoTotale) > 0.01M)
                {
                    // Unlike the other messages, this one adds the line description so the user
                    // can find the failing line.
                    Appo1 = "Errore 00423 - PrezzoTotale non calcolata secondo le regole definite " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc + " art." + appoDatiLinea.Descrizione;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
            }
            // Collects one DatiIVA per distinct combination of Natura, rate and gift flag. The
            // summary rows' taxable amounts and taxes are added into these groups.
            ObservableCollection<DatiIVA> DataCol = new ObservableCollection<DatiIVA>();
            DatiIVA appo;

            // A summary row is treated as a gift only when RiferimentoNormativo equals this exact
            // string, including its backslash. A difference in spacing or case makes it a normal
            // row.
            bool swomaggio = false;
            foreach (ClasseFE121.DatiRiepilogoType appoDatiRiepilogo in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                if (appoDatiRiepilogo != null)
                {
                    decimal aliquota = 0;
                    swomaggio = false;
                    if (appoDatiRiepilogo.RiferimentoNormativo == "art. 18 co 3 DPR633\\1972")
                        swomaggio = true;
                    // Natura stays empty when the row has none, so rows without Natura are grouped
                    // by rate and gift flag alone.
                    string Natura = string.Empty;
                    aliquota = 0;
                    if (appoDatiRiepilogo.NaturaSpecified)
                        Natura = appoDatiRiepilogo.Natura.ToString();
                    aliquota = appoDatiRiepilogo.AliquotaIVA;
                    // Two summary rows with the same Natura, rate and gift flag fall into one
                    // group, and their ImponibileImporto and Imposta are added together below.
                    appo = DataCol.FirstOrDefault(x => x.Natura == Natura && x.Aliquota == aliquota && x.swOmaggio ==swomaggio);
                    if (appo == null)
                    {
                        appo = new DatiIVA();
                        appo.Natura = Natura;
                        appo.Aliquota = aliquota;
                        appo.swOmaggio = swomaggio;
                        DataCol.Add(appo);
                    }
                    appo.Imponibile = appo.Imponibile + appoDatiRiepilogo.ImponibileImporto;
                    appo.Imposta = appo.Imposta + appoDatiRiepilogo.Imposta;
                }

            }

            // For each group, adds up PrezzoTotale of the lines that belong to it and compares the
            // sum with the group's summed taxable amount.
            foreach (DatiIVA appoT in DataCol)
            {
                decimal appoTot = 0;
                foreach (ClasseFE121.DettaglioLineeType appoDatiLinea in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                {
                    if (!appoT.swOmaggio)
                    {
                        // A group with a non-zero rate takes every line with that rate. A
                        // zero-rate group takes only lines whose Natura name equals the group's
                        // Natura and is specified. So a zero-rate group with empty Natura matches
                        // no line and its sum stays 0.
                        if (((appoT.Aliquota != 0 && appoDatiLinea.AliquotaIVA == appoT.Aliquota) || (appoT.Aliquota == 0 && (appoDatiLinea.Natura.ToString() == appoT.Natura && appoDatiLinea.NaturaSpecified))) 
                            && (appoDatiLinea.AltriDatiGestionali ==null || appoDatiLinea.AltriDatiGestionali[0].RiferimentoTesto != "Omaggio senza rivalsa #OS#"))
                                appoTot = appoTot + appoDatiLinea.PrezzoTotale;
                    }
                    else
                    {
                        // Gift groups take only lines whose first AltriDatiGestionali text is the
                        // gift marker. Lines with no AltriDatiGestionali count only toward
                        // non-gift groups.
                        if (((appoT.Aliquota != 0 && appoDatiLinea.AliquotaIVA == appoT.Aliquota) || (appoT.Aliquota == 0 && (appoDatiLinea.Natura.ToString() == appoT.Natura && appoDatiLinea.NaturaSpecified))) 
                            && appoDatiLinea.AltriDatiGestionali != null && appoDatiLinea.AltriDatiGestionali[0].RiferimentoTesto == "Omaggio senza rivalsa #OS#")
                                appoTot = appoTot + appoDatiLinea.PrezzoTotale;
                    }
                }
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                {
                    if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0 && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == appoT.Aliquota ||
                        appoT.Aliquota == 0 && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].Natura.ToString() == appoT.Natura && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified)
                    {
                        appoTot = appoTot + fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa;
                    }
                }
                // The tolerance here is strictly more than 1, not 0.01. With lines summing to
                // 1000, a taxable amount of 1000.90 passes and 1001.50 fails.
                if (Math.Abs(appoTot - appoT.Imponibile) > 1)
                {
                    Appo1 = "Errore 00422 - ImponibileImporto non calcolata secondo le regole definite " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
            }

            // DataCol is created above, so this fires only when no non-null summary row was found.
            // In that case the group check above ran zero times.
            if (DataCol == null || DataCol.Count==0)
            {
                Appo1 = "Mancano i totali IVA " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swRitorno = false;
            }

            // A second pass over the summary rows checks each row on its own, without the
            // grouping.
            foreach (ClasseFE121.DatiRiepilogoType appoDatiRiepilogo in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                // A row is rejected only when Natura N6 and split payment S are both present and
                // flagged as specified.
                if (appoDatiRiepilogo != null && appoDatiRiepilogo.NaturaSpecified && appoDatiRiepilogo.Natura == ClasseFE121.NaturaType.N6 && appoDatiRiepilogo.EsigibilitaIVASpecified && appoDatiRiepilogo.EsigibilitaIVA == ClasseFE121.EsigibilitaIVAType.S)
                {
                    Appo1 = "Errore 00420 - Natura = N6 a fronte esigilità = S(scissione pagamenti) " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
                // Rows with a zero rate are skipped, since they carry no tax to recompute.
                if (appoDatiRiepilogo != null && appoDatiRiepilogo.AliquotaIVA != 0)
                {
                    // The expected tax is rounded to 2 decimals. Example: 1000 × 22 / 100 =
                    // 220.00, so an Imposta of 220.01 passes and 220.02 fails.
                    decimal Imposta_Con_Norma = FunzioniNumeriche.Arrotonda(appoDatiRiepilogo.ImponibileImporto * appoDatiRiepilogo.AliquotaIVA / 100M, 2);
                    if (Math.Abs(Imposta_Con_Norma - appoDatiRiepilogo.Imposta) > 0.01M)
                    {
                        Appo1 = "Errore 00421 - Imposta non calcolata secondo le regole definite " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                        MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        swRitorno = false;
                    }

                }
            }
            // False if any check above failed. Every error has already been shown to the user by
            // this point.
            return swRitorno;
        }
        /// <summary>
        /// Runs the same checks on the ClasseFE122 types, in the same order and with the same
        /// messages and tolerances. The one difference is in the taxable-amount group check, which
        /// can also add a second contribution amount.
        /// </summary>
        private bool ControlliSDI(ClasseFE122.FatturaElettronicaType fe)
        {
     
            decimal decimali = 8;
            bool swRitorno = true;
            string NumeroDoc = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
            DateTime DataFatt = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
            string Appo1 = string.Empty;

            // As in the other overload, only a document date on a later day than now fails this
            // check, assuming the date has no time part.
            if (DataFatt > DateTime.Now)
            {
                Appo1 = "Errore 00403 - data documento successiva alla data odierna " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swRitorno = false;
            }
            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate != null)
            {
                foreach ( ClasseFE122.DatiDocumentiCorrelatiType appoDati in fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate)
                {
                    // Linked invoices without a date are not checked. A linked date equal to the
                    // document date passes.
                    if (appoDati.DataSpecified && appoDati.Data > DataFatt)
                    {
                        Appo1 = "Errore 00418 - Data fattura collegata maggiore data documento" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                        MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        swRitorno = false;
                    }

                }
            }
            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
            {
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == 0M && !fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified)
                {
                    Appo1 = "Errore 00413 - Cassa Previdenza - Natura non presente a fronte di aliquota Iva pari a zero" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
                // Together with the test above, this enforces the rate and Natura pairing for the
                // first contribution entry only.
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0M && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified)
                {
                    Appo1 = "Errore 00414 - Cassa Previdenza - Natura presente a fronte di aliquota Iva diversa da zero" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
            }
            foreach (ClasseFE122.DettaglioLineeType appoDatiLinea in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {
                // The same pairing rule as for contributions, applied to every line: a zero rate
                // needs a Natura, and a non-zero rate must not have one.
                if (appoDatiLinea.AliquotaIVA == 0M && !appoDatiLinea.NaturaSpecified)
                {
                    Appo1 = "Errore 00400 - Natura non presente a fronte di aliquota Iva pari a zero" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
                if (appoDatiLinea.AliquotaIVA != 0M && appoDatiLinea.NaturaSpecified)
                {
                    Appo1 = "Errore 00401 - Natura presente a fronte di aliquota Iva diversa da zero" + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
                if (appoDatiLinea.RitenutaSpecified && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta == null)
                {
                    Appo1 = "Errore 00411 - <DatiRitenuta> non presente a fronte di un dettaglio <Ritenuta> uguale a SI " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }

                // The expected line total is rebuilt step by step. Example: price 50 with MG 10%
                // gives 55, and then SC with Importo -5 gives 50, because the sign of Importo is
                // dropped.
                decimal appoiPrezzoUnitario = appoDatiLinea.PrezzoUnitario;
                if (appoDatiLinea.ScontoMaggiorazione != null)
                {
                    foreach (ClasseFE122.ScontoMaggiorazioneType appoSM in appoDatiLinea.ScontoMaggiorazione)
                    {
                        switch (appoSM.Tipo)
                        {
                            case ClasseFE122.TipoScontoMaggiorazioneType.SC:
                                // Percentuale takes precedence over Importo whenever it is
                                // non-zero.
                                if (appoSM.Percentuale != 0)
                                    appoiPrezzoUnitario = appoiPrezzoUnitario - FunzioniNumeriche.Arrotonda(appoiPrezzoUnitario * Math.Abs(appoSM.Percentuale / 100), (int)decimali);
                                else
                                    appoiPrezzoUnitario = appoiPrezzoUnitario - (Math.Abs(appoSM.Importo));
                                break;
                            case ClasseFE122.TipoScontoMaggiorazioneType.MG:
                                if (appoSM.Percentuale != 0)
                                    appoiPrezzoUnitario = appoiPrezzoUnitario + FunzioniNumeriche.Arrotonda(appoiPrezzoUnitario * Math.Abs(appoSM.Percentuale / 100), (int)decimali);
                                else
                                    appoiPrezzoUnitario = appoiPrezzoUnitario + (Math.Abs(appoSM.Importo));
                                break;
                            default:
                                break;
                        }
                    }
                }
                // Example: Quantita 0 with a discounted price of 12.5 gives an expected total of
                // 12.5. Quantita 3 gives 37.5.
                decimal appoqta = appoDatiLinea.Quantita;
                if (appoDatiLinea.Quantita == 0M)
                    appoqta = 1;
                appoiPrezzoUnitario = appoiPrezzoUnitario * appoqta;
                // A difference of exactly 0.01 is still accepted, because the comparison is
                // strictly greater.
                if (Math.Abs(appoiPrezzoUnitario - appoDatiLinea.PrezzoTotale) > 0.01M)
                {
                    Appo1 = "Errore 00423 - PrezzoTotale non calcolata secondo le regole definite " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc + " art." + appoDatiLinea.Descrizione;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
            }
            // Groups are keyed by Natura, rate and gift flag, as in the other overload.
            ObservableCollection<DatiIVA> DataCol = new ObservableCollection<DatiIVA>();
            DatiIVA appo;

            bool swomaggio = false;
            foreach (ClasseFE122.DatiRiepilogoType appoDatiRiepilogo in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                if (appoDatiRiepilogo != null)
                {
                    decimal aliquota = 0;
                    swomaggio = false;
                    // The exact RiferimentoNormativo text decides the gift flag, so the gift
                    // summary rows form groups separate from the normal rows that have the same
                    // rate.
                    if (appoDatiRiepilogo.RiferimentoNormativo == "art. 18 co 3 DPR633\\1972")
                        swomaggio = true;
                    string Natura = string.Empty;
                    aliquota = 0;
                    if (appoDatiRiepilogo.NaturaSpecified)
                        Natura = appoDatiRiepilogo.Natura.ToString();
                    aliquota = appoDatiRiepilogo.AliquotaIVA;
                    // The lambda compares against this iteration's Natura, rate and gift flag, so
                    // rows that share all three are added together.
                    appo = DataCol.FirstOrDefault(x => x.Natura == Natura && x.Aliquota == aliquota && x.swOmaggio == swomaggio);
                    if (appo == null)
                    {
                        appo = new DatiIVA();
                        appo.Natura = Natura;
                        appo.Aliquota = aliquota;
                        appo.swOmaggio = swomaggio;
                        DataCol.Add(appo);
                    }
                    appo.Imponibile = appo.Imponibile + appoDatiRiepilogo.ImponibileImporto;
                    appo.Imposta = appo.Imposta + appoDatiRiepilogo.Imposta;
                }

            }

            // Each group's line sum must match bridator ImponibileImporto to within 1 unit. The gift
            // status of a line is read from the first AltriDatiGestionali entry only.
            foreach (DatiIVA appoT in DataCol)
            {
                decimal appoTot = 0;
                foreach (ClasseFE122.DettaglioLineeType appoDatiLinea in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                {
                    if (!appoT.swOmaggio)
                    {
                        // A line with a non-zero rate is matched by rate only, and its Natura is
                        // ignored.
                        if (((appoT.Aliquota != 0 && appoDatiLinea.AliquotaIVA == appoT.Aliquota) || (appoT.Aliquota == 0 && (appoDatiLinea.Natura.ToString() == appoT.Natura && appoDatiLinea.NaturaSpecified )))
                            && (appoDatiLinea.AltriDatiGestionali == null || appoDatiLinea.AltriDatiGestionali[0].RiferimentoTesto != "Omaggio senza rivalsa #OS#"))
                            appoTot = appoTot + appoDatiLinea.PrezzoTotale;
                    }
                    else
                    {
                        if (((appoT.Aliquota != 0 && appoDatiLinea.AliquotaIVA == appoT.Aliquota) || (appoT.Aliquota == 0 && (appoDatiLinea.Natura.ToString() == appoT.Natura && appoDatiLinea.NaturaSpecified)))
                            && appoDatiLinea.AltriDatiGestionali != null && appoDatiLinea.AltriDatiGestionali[0].RiferimentoTesto == "Omaggio senza rivalsa #OS#")
                            appoTot = appoTot + appoDatiLinea.PrezzoTotale;
                    }
                }
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                {
                    if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0 && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == appoT.Aliquota ||
                        appoT.Aliquota == 0 && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].Natura.ToString() == appoT.Natura && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified)
                    {
                        appoTot = appoTot + fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa;
                        // When exactly two contribution entries are present, the second amount is
                        // added to the same group as the first, without bridator own rate being
                        // checked.
                        if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale.Count() == 2)
                            appoTot = appoTot + fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[1].ImportoContributoCassa;
                    }
                }
                // The same tolerance of 1 is used as in the other overload.
                if (Math.Abs(appoTot - appoT.Imponibile) > 1)
                {
                    Appo1 = "Errore 00422 - ImponibileImporto non calcolata secondo le regole definite " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
            }

            // Reports a missing VAT summary when no non-null DatiRiepilogo row was found.
            if (DataCol == null || DataCol.Count == 0)
            {
                Appo1 = "Mancano i totali IVA " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swRitorno = false;
            }


            foreach (ClasseFE122.DatiRiepilogoType appoDatiRiepilogo in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                // Split-payment rows with Natura N6 are rejected, as in the other overload.
                if (appoDatiRiepilogo != null && appoDatiRiepilogo.NaturaSpecified && appoDatiRiepilogo.Natura == ClasseFE122.NaturaType.N6 && appoDatiRiepilogo.EsigibilitaIVASpecified && appoDatiRiepilogo.EsigibilitaIVA == ClasseFE122.EsigibilitaIVAType.S)
                {
                    Appo1 = "Errore 00420 - Natura = N6 a fronte esigilità = S(scissione pagamenti) " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                    MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swRitorno = false;
                }
                if (appoDatiRiepilogo != null && appoDatiRiepilogo.AliquotaIVA != 0)
                {
                    // Example: a taxable amount of 333.33 at 10% gives 33.333, rounded to 33.33.
                    decimal Imposta_Con_Norma = FunzioniNumeriche.Arrotonda(appoDatiRiepilogo.ImponibileImporto * appoDatiRiepilogo.AliquotaIVA / 100M, 2);
                    if (Math.Abs(Imposta_Con_Norma - appoDatiRiepilogo.Imposta) > 0.01M)
                    {
                        Appo1 = "Errore 00421 - Imposta non calcolata secondo le regole definite " + System.Environment.NewLine + "Data fattura " + DataFatt.ToShortDateString() + " Numero documento " + NumeroDoc;
                        MessageBox.Show(Appo1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        swRitorno = false;
                    }

                }
            }
            // True only if every check in this overload passed.
            return swRitorno;
        }

    }
}
