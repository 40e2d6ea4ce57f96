/*
 * Checks the first body of an electronic invoice against a series of numbered consistency rules
 * and sets up the invoice list for type "A" or "V". ControlliSDI runs every rule and shows one
 * message box per violation. Line totals are rebuilt from unit price, discounts or surcharges and
 * quantity. Summary rows are regrouped and compared with the line sums, and tax is recomputed per
 * summary row. SelezionaTipoFattura sets flags and resizes list columns found by header text,
 * PeriodoInvio turns the number range on or off by date type, and VisualizzaGestione maps the
 * delivery filter code before calling the listing overload.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Linq;
using System.Collections.ObjectModel;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.Model;


namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region Methods

        /// <summary>
        /// Runs every check without stopping at the first failure. Each error is shown in bridator own
        /// message box with the document date and number, and the result is false if any check
        /// failed. Only the first body of the invoice is examined.
        /// </summary>
        private bool ControlliSDI(ClasseFE123.FatturaElettronicaType fe)
        {
            // Number of decimals passed to Arrotonda when a percentage discount or surcharge is
            // applied, so intermediate line values keep 8 digits and only the final comparison
            // uses a 0.01 tolerance.
            decimal arrotondamento = 8;
            bool swEsito = true;
            // The document number and date are read once here and appended to every message, so
            // each error box names the invoice it refers to.
            string nD = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
            DateTime dD = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
            string Msg = string.Empty;

            // The comparison is against the current date and time, so a document dated tomorrow
            // fails while one dated today passes.
            if (dD > DateTime.Now)
            {
                Msg = $"Errore 00403 - data documento successiva alla data odierna " + Environment.NewLine +
                                    "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                    ;

                MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                             MessageBoxButton.OK, MessageBoxImage.Error);
                swEsito = false;
            }

            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate != null)
            {
                foreach (ClasseFE123.DatiDocumentiCorrelatiType dai in fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate)
                {
                    // Linked documents without a specified date are skipped, and a linked date
                    // equal to the document date passes.
                    if (dai.DataSpecified && dai.Data > dD)
                    {
                        Msg = $"Errore 00418 - Data fattura collegata maggiore data documento" + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                        MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                     MessageBoxButton.OK, MessageBoxImage.Error);

                        swEsito = false;
                    }
                }
            }

            // Only the first pension fund entry is checked for the rate and nature rule, although
            // a second entry's amount is used later in the taxable amount check.
            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
            {
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == 0 &&
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified == false)
                {
                    Msg = $"Errore 00413 - Cassa Previdenza - Natura non presente a fronte di aliquota Iva pari a zero" + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                    MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                 MessageBoxButton.OK, MessageBoxImage.Error);

                    swEsito = false;
                }
                // The two conditions exclude each other, so each entry raises at most one of the
                // two messages.
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0 &&
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified == true)
                {
                    Msg = $"Errore 00414 - Cassa Previdenza - Natura presente a fronte di aliquota Iva diversa da zero" + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                    MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                 MessageBoxButton.OK, MessageBoxImage.Error);

                    swEsito = false;
                }
            }

            decimal totaleArticolo;
            decimal quantitaService;
            // Each detail line can raise several messages, one per rule it breaks, and processing
            // continues with the next line.
            foreach (ClasseFE123.DettaglioLineeType dl in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {

                // Every detail line must have a nature exactly when bridator VAT rate is zero, never
                // otherwise.
                if (dl.AliquotaIVA == 0 &&
                    dl.NaturaSpecified == false)
                {
                    Msg = $"Errore 00400 - Natura non presente a fronte di aliquota Iva pari a zero" + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                    MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                 MessageBoxButton.OK, MessageBoxImage.Error);

                    swEsito = false;
                }
                if (dl.AliquotaIVA != 0 &&
                        dl.NaturaSpecified == true)
                {
                    Msg = $"Errore 00401 - Natura presente a fronte di aliquota Iva diversa da zero" + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                    MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                 MessageBoxButton.OK, MessageBoxImage.Error);

                    swEsito = false;
                }

                // A line flagged for withholding requires the document-level DatiRitenuta block,
                // whatever the other lines contain.
                if (dl.RitenutaSpecified && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta == null)
                {
                    Msg = $"Errore 00411 - <DatiRitenuta> non presente a fronte di un dettaglio <Ritenuta> uguale a SI " + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                    MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                 MessageBoxButton.OK, MessageBoxImage.Error);

                    swEsito = false;
                }
                // Rebuilds the expected per-unit value: discounts and surcharges are applied in
                // list order, each percentage on the running value. Example: price 100, SC 10%
                // gives 100 - 10 = 90, then MG 5% gives 90 + 4.5 = 94.5.
                totaleArticolo = dl.PrezzoUnitario;
                if (dl.ScontoMaggiorazione != null)
                {
                    foreach (ScontoMaggiorazioneType sm in dl.ScontoMaggiorazione)
                    {
                        // The sign of Percentuale or Importo is dropped with Math.Abs, so only
                        // Tipo decides the direction. A zero percentage means Importo is taken as
                        // a fixed amount per unit, before the quantity is applied.
                        if (sm.Tipo == TipoScontoMaggiorazioneType.SC)
                        {
                            if (sm.Percentuale != 0)
                                totaleArticolo = totaleArticolo - FunzioniNumeriche.Arrotonda(totaleArticolo * Math.Abs(sm.Percentuale) / 100, (int)arrotondamento);
                            else
                                totaleArticolo = totaleArticolo - Math.Abs(sm.Importo);
                        }
                        if (sm.Tipo == TipoScontoMaggiorazioneType.MG)
                        {
                            if (sm.Percentuale != 0)
                                totaleArticolo = totaleArticolo + FunzioniNumeriche.Arrotonda(totaleArticolo * Math.Abs(sm.Percentuale) / 100, (int)arrotondamento);
                            else
                                totaleArticolo = totaleArticolo + Math.Abs(sm.Importo);
                        }
                    }
                }
                // A zero quantity is treated as 1, so a line without a quantity is checked on bridator
                // unit price alone instead of always computing to zero.
                quantitaService = dl.Quantita;
                if (dl.Quantita == 0)
                    quantitaService = 1;
                // Example: 94.5 × quantity 2 = 189, so PrezzoTotale 189.01 passes and 189.02
                // fails, because only a difference strictly above 0.01 is an error.
                totaleArticolo = totaleArticolo * quantitaService;
                if (Math.Abs(totaleArticolo - dl.PrezzoTotale) > .01M)
                {
                    Msg = $"Errore 00423 - PrezzoTotale non calcolata secondo le regole definite " + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD + " art." + dl.Descrizione 
                                            ;

                    MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                 MessageBoxButton.OK, MessageBoxImage.Error);

                    swEsito = false;
                }
            }

            // Buckets keyed by nature text (empty when not specified), VAT rate and gift flag.
            // Summary rows with the same key have their taxable amount and tax added together.
            ObservableCollection<FatturazioneElettronica.Model.DatiIVA> odl = new ObservableCollection<Model.DatiIVA>();
            bool swomaggio = false;
            foreach (ClasseFE123.DatiRiepilogoType dr in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                if (dr != null)
                {
                    decimal aliquota;
                    swomaggio = false;
                    // The gift flag is set only when RiferimentoNormativo equals this exact text,
                    // so any other spelling lands in an ordinary bucket.
                    if (dr.RiferimentoNormativo == "art. 18 co 3 DPR633\\1972")
                        swomaggio = true;
                    string natura = string.Empty;
                    aliquota = new decimal();
                    if (dr.NaturaSpecified)
                        natura = dr.Natura.ToString();
                    aliquota = dr.AliquotaIVA;
                    // Linear lookup for an existing bucket with the same key, so two summary rows
                    // at 22% with no nature and no gift flag share one bucket.
                    var dl1 = odl.FirstOrDefault(x => x.Natura == natura && x.Aliquota == aliquota && x.swOmaggio == swomaggio);
                    if (dl1 == null)
                    {
                        dl1 = new Model.DatiIVA();
                        dl1.Natura = natura;
                        dl1.Aliquota = aliquota;
                        dl1.swOmaggio = swomaggio;
                        odl.Add(dl1);
                    }
                    dl1.Imponibile = dl1.Imponibile + dr.ImponibileImporto;
                    dl1.Imposta = dl1.Imposta + dr.Imposta;
                }
            }

            decimal totaleArticoloIva;
            // For each bucket, sums the totals of the detail lines that belong to it, for
            // comparison with the bucket's summed taxable amount.
            foreach (Model.DatiIVA di in odl)
            {

                // Reset per bucket, so each line total counts once for every bucket it matches.
                totaleArticoloIva = 0;
                foreach (ClasseFE123.DettaglioLineeType dl in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                {
                    if (!di.swOmaggio)
                    {
                        // A line counts toward a bucket with a non-zero rate when bridator own rate
                        // matches. It counts toward a zero-rate bucket when bridator nature matches.
                        // Lines marked in the first AltriDatiGestionali entry as a gift without
                        // recharge are left out of ordinary buckets and counted only in gift
                        // buckets.
                        if (((di.Aliquota != 0 && dl.AliquotaIVA == di.Aliquota) ||
                                      (di.Aliquota == 0 && (dl.Natura.ToString() == di.Natura && dl.NaturaSpecified))) &&
                                      (dl.AltriDatiGestionali == null || dl.AltriDatiGestionali[0].RiferimentoTesto != "Omaggio senza rivalsa #OS#"))
                            totaleArticoloIva = totaleArticoloIva + dl.PrezzoTotale;
                    }
                    else
                    {
                        // Gift buckets take only lines whose first AltriDatiGestionali text is
                        // exactly the gift marker, with the same rate or nature matching as
                        // ordinary buckets.
                        if (((di.Aliquota != 0 && dl.AliquotaIVA == di.Aliquota) ||
                                     (di.Aliquota == 0 && (dl.Natura.ToString() == di.Natura && dl.NaturaSpecified))) &&
                                     dl.AltriDatiGestionali != null && dl.AltriDatiGestionali[0].RiferimentoTesto == "Omaggio senza rivalsa #OS#")
                            totaleArticoloIva = totaleArticoloIva + dl.PrezzoTotale;
                    }
                }
                // The pension fund contribution is added to the bucket whose rate, or nature when
                // the rate is zero, matches the first entry. When exactly two entries exist, the
                // second entry's amount is added too, matched on the first entry's rate.
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                {
                    if ((fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0 &&
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == di.Aliquota) ||
                        (di.Aliquota == 0 && (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].Natura.ToString() == di.Natura &&
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified)))
                    {
                        totaleArticoloIva = totaleArticoloIva + fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa;
                        if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale.Count() == 2)
                            totaleArticoloIva = totaleArticoloIva + fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[1].ImportoContributoCassa;
                    }
                }
                // The tolerance here is one whole unit, coarser than the line check. Example:
                // lines summing to 100.00 pass against 100.90 and fail against 101.50.
                if (Math.Abs(totaleArticoloIva - di.Imponibile) > 1)
                {
                    Msg = $"Errore 00422 - ImponibileImporto non calcolata secondo le regole definite " + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                    MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                 MessageBoxButton.OK, MessageBoxImage.Error);

                    swEsito = false;
                }
            }

            // Fires when no non-null summary row was found, in which case the bucket comparison
            // above has checked nothing.
            if (odl == null || odl.Count() == 0)
            {
                Msg = $"Mancano i totali IVA " + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                             MessageBoxButton.OK, MessageBoxImage.Error);
                swEsito = false;
            }

            decimal impostaCalcolata;

            // Second pass over the raw summary rows, not the buckets, so each row's tax is checked
            // on its own amounts.
            foreach (ClasseFE123.DatiRiepilogoType dl1 in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                // A summary row with nature N6 and exigibility S is rejected. The check runs only
                // when both fields are specified.
                if (dl1 != null &&
                    dl1.NaturaSpecified && dl1.Natura == NaturaType.N6 &&
                    dl1.EsigibilitaIVASpecified && dl1.EsigibilitaIVA == EsigibilitaIVAType.S)
                {
                    Msg = $"Errore 00420 - Natura = N6 a fronte esigilità = S(scissione pagamenti) " + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                    MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                 MessageBoxButton.OK, MessageBoxImage.Error);

                    swEsito = false;
                }
                // Zero-rate rows are skipped, because only rows with a rate have a tax to
                // recompute.
                if (dl1 != null && dl1.AliquotaIVA != 0)
                {
                    // Example: 1000 × 22 / 100 = 220.00, so an Imposta of 220.01 passes and 220.02
                    // fails.
                    impostaCalcolata = FunzioniNumeriche.Arrotonda(dl1.ImponibileImporto * dl1.AliquotaIVA / 100, 2);
                    if (Math.Abs(impostaCalcolata - dl1.Imposta) > 0.01M)
                    {
                        Msg = $"Errore 00421 - Imposta non calcolata secondo le regole definite " + Environment.NewLine +
                                            "Data fattura " + dD.ToShortDateString() + " Numero documento " + nD
                                            ;

                        MessageBox.Show(Msg, InfoGlobali.TitoloMessaggio,
                                     MessageBoxButton.OK, MessageBoxImage.Error);
                        swEsito = false;
                    }
                }
            }

            // True only when no check above showed a message.
            return swEsito;

        }

        /// <summary>
        /// Does nothing until UCGE is set. Columns are found by exact header text, so a header
        /// renamed in the view leaves FirstOrDefault returning null and the Width assignment fails.
        /// </summary>
        internal void SelezionaTipoFattura()
        {
            if (UCGE != null)
            {
                GridView gw = (GridView)((ListView)UCGE.lstMovimenti).View;
                GridViewColumn gwc = new GridViewColumn();
                // Cleared on every call, whatever the invoice type.
                swInvioTardivo = false;
                // A type other than "A" or "V" leaves the flags and column widths as they were,
                // except for the year-based hiding below.
                switch (TipoFatture)
                {
                    case "A":
                        VisibileFA = Visibility.Hidden;
                        swAttivaFA = false;
                        TipoDataDocumento = "R";
                        swImportate = false;
                        swAttivaNumero = false;
                        VisibileNumero = Visibility.Hidden;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Data invio");
                        // A width of 0 hides a column while leaving it in the grid, so later calls
                        // can show it again by giving it a width.
                        gwc.Width = 0;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Data scarico");
                        gwc.Width = 120;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Inviata");
                        gwc.Width = 0;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Consegnata");
                        gwc.Width = 0;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "GG.");
                        gwc.Width = 0;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "A");
                        gwc.Width = 20;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Data SDI");
                        gwc.Width = 80;

                        break;
                    case "V":
                        VisibileFA = Visibility.Visible;
                        swAttivaFA = true;
                        TipoDataDocumento = "D";
                        swAttivaNumero = true;
                        VisibileNumero = Visibility.Visible;

                        // In Debug the test-send flag is set to true. This method never sets it
                        // back to false.
                        if (Debug)
                            swInvioTest = true;
                        VisibileFA = Visibility.Visible;
                        swAttivaFA = true;
                        // In the "V" case swImportate is set only for this license value.
                        // Otherwise it keeps whatever value it had before.
                        if (InfoGlobali.LicenzaUso == "1042")
                            swImportate = true;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Data invio");
                        gwc.Width = 120;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Data scarico");
                        gwc.Width = 0;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Inviata");
                        gwc.Width = 45;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Consegnata");
                        gwc.Width = 84;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "GG.");
                        gwc.Width = 40;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Data SDI");
                        gwc.Width = 0;

                        gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "A");
                        gwc.Width = 20;

                        break;
                }

                // Looks up this FE's record for the current calendar year. When there is none, or
                // it is marked swSoloXml, the send, download, sent and delivered columns are
                // hidden for both types, overriding the widths set above. GG., A and Data SDI keep
                // their widths.
                FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == DateTime.Now.Year);
                if (FEAnno == null || FEAnno.swSoloXml == true)
                {
                    gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Data invio");
                    gwc.Width = 0;

                    gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Data scarico");
                    gwc.Width = 0;

                    gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Inviata");
                    gwc.Width = 0;

                    gwc = gw.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Consegnata");
                    gwc.Width = 0;
                }
            }
        }

        /// <summary>
        /// Only "D" enables the number range. "R" and "S" disable it, and any other value leaves
        /// the current state. SelezionaTipoFattura sets the same two properties directly when it
        /// changes TipoDataDocumento.
        /// </summary>
        internal void PeriodoInvio()
        {
            switch (TipoDataDocumento)
            {
                case "D":
                    swAttivaNumero = true;
                    VisibileNumero = Visibility.Visible;
                    break;
                case "R":
                case "S":
                    swAttivaNumero = false;
                    VisibileNumero = Visibility.Hidden;
                    break;
            }
        }

        internal void VisualizzaGestione()
        {
            string pfatt = string.Empty;
            // For type "A" the outcome filters are forced to "T" and the number range is widened
            // to 1..999999999, so the listing is not narrowed by number or outcome.
            if (TipoFatture == "A")
            {
                pfatt = "A";
                EsitoInvio = "T";
                EsitoConsegna = "T";
                DalNumero = 1;
                AlNumero = 999999999;
            }
            else
            {
                // Otherwise the prefix is the first character of Provenienza, or empty when it is
                // null or empty.
                if (string.IsNullOrEmpty(Provenienza))
                    pfatt = "";
                else
                    pfatt = Provenienza.Substring(0, 1);
            }
            // Maps the delivery filter for the query: "9" becomes "N", "0" and "1" become "S", and
            // any other code, such as the "T" set above, passes unchanged. EsitoConsegna itself is
            // left untouched.
            string econs = EsitoConsegna;
            if (EsitoConsegna == "9")
                econs = "N";
            if (EsitoConsegna == "0" || EsitoConsegna == "1")
                econs = "S";
            // Receipts are downloaded before listing only for type "V" outside test-send mode, so
            // the listing reflects the latest receipts.
            if (TipoFatture == "V" && !swInvioTest)
                ScaricoRicevute();
            // Calls the overload with the mapped delivery code and the prefix computed above.
            VisualizzaGestione(econs, pfatt);
        }
        #endregion
    }
}
