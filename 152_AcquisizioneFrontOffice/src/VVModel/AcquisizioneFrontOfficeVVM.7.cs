/*
 * Turns the current cash document into accounting postings during export. When guest-revenue mode
 * is on, the charges of the deferred documents referenced by "R" detail lines are read through
 * provider and posted. Otherwise each detail line is posted as a service through AggiornaServizio.
 * Revenue and stay lines go to AggiornoConto, with split-off quotas sent to AggiornaQuoteFood and
 * advance usage to AggiornaUtilizzoAcconto. The shared cost-centre fields are cleared per line and
 * clcCentroCosto is called with the ledger link settings before postings. If nothing was posted,
 * an error message and a per-IVA fallback posting are added, followed by document discounts and,
 * on "FT" documents, advances.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM
    {
        /// <summary>
        /// Reads and replaces CassaCorrente.ListaDettaglio and ListaAddebiti in place, so after
        /// this runs the document holds the filtered lists. ElencoServizi, ListaSottoconti and
        /// ListaGruppiMerceologici must already be loaded, because the results of lookups in them
        /// are dereferenced directly.
        /// </summary>
        private void EsportaDettaglio()
        {
            // swAcconto is true when the document has any advance; stay postings then go to
            // subaccount 0 with doc "A", and the flag is also passed to AggiornaServizio.
            var swAcconto = false;
            if (CassaCorrente.ListaAcconti.Count() != 0) swAcconto = true;
            // swspese is set whenever a revenue or tourist-tax line is posted; if it is still
            // false at the end, the per-IVA fallback posting runs.
            var swspese = false;
            // In the guest branch doc is only ever set to "A" and never cleared, so once an
            // advance document sets it, every later stay posting in that call carries "A" as well.
            var doc = string.Empty;
            // A negative document with no positive line keeps only bridator negative lines. Zero-value
            // lines are dropped here, so they can never reach the posting loops below.
            if (CassaCorrente.TotaleDocumento < 0 && CassaCorrente.ListaDettaglio.FirstOrDefault(x => x.Valore > 0) == null)
                CassaCorrente.ListaDettaglio = new ObservableCollection<Model.Cassadettaglio>(CassaCorrente.ListaDettaglio.Where(x => x.Valore < 0));
            // Guest-revenue mode: "R" detail lines stand for deferred documents whose charges are
            // posted individually instead of the line itself.
            if (RaccordoCorrente.swRicaviOspitiPassanti == true)
            {
                if (CassaCorrente.ListaDettaglio.Count(x => x.Tipo == "R") != 0)
                {
                    // For billing type "D" the charge list starts empty, so only deferred charges
                    // are posted; for other types the deferred charges are appended to whatever
                    // charges the document already holds.
                    if (CassaCorrente.TipoFatturazione == "D") CassaCorrente.ListaAddebiti = new ObservableCollection<Model.Addebiti>();
                    foreach (var dettaglio in CassaCorrente.ListaDettaglio)
                    {
                        if (dettaglio.Tipo == "R")
                        {
                            // Every "R" line must carry IdCassaDifferita, since .Value is read
                            // unconditionally.
                            var addebitiDifferita = provider.LeggiAddebiti(dettaglio.IdCassaDifferita.Value);
                            // Charges from each deferred document are appended in detail order.
                            // Two "R" lines pointing to the same deferred document would add bridator
                            // charges twice.
                            CassaCorrente.ListaAddebiti = new ObservableCollection<Model.Addebiti>(CassaCorrente.ListaAddebiti.Concat(addebitiDifferita));
                        }
                    }
                }
                // Once charges are available, the "R" lines are removed from the detail so the
                // same revenue is not posted both as a line and as charges.
                if (CassaCorrente.ListaAddebiti != null && CassaCorrente.ListaAddebiti.Count() != 0)
                    CassaCorrente.ListaDettaglio = new ObservableCollection<Model.Cassadettaglio>(CassaCorrente.ListaDettaglio.Where(x => x.Tipo != "R"));
            }
            // Chooses charge-based posting only when the mode is on and at least one charge
            // exists; otherwise every detail line is posted through the service branch below.
            if (RaccordoCorrente.swRicaviOspitiPassanti == true && CassaCorrente.ListaAddebiti != null && CassaCorrente.ListaAddebiti.Count() > 0)
            {
                // In charge mode the detail loop posts only advance lines, stay-type service lines
                // and lines without a service; other service lines post nothing here.
                foreach (var itemd in CassaCorrente.ListaDettaglio)
                {
                    var swOmaggio = false;
                    var Importo = FunzioniNumeriche.ToDecimal(itemd.Valore);
                    if (!itemd.ImportoOmaggio.IsNullOrZero())
                    {
                        // A complimentary line is valued at unit complimentary amount times
                        // quantity rather than at bridator own Valore. For example, 2 × 45.00 gives
                        // 90.00, posted as complimentary.
                        Importo = FunzioniNumeriche.ToDecimal(itemd.ImportoOmaggio * itemd.Quantita);
                        swOmaggio = true;
                    }
                    // Lines whose amount, after the complimentary adjustment, is zero or null are
                    // skipped entirely.
                    if (!Importo.IsNullOrZero())
                    {
                        // Cost-centre codes are shared fields, so they are cleared per line to
                        // keep a previous line's codes from leaking into this posting.
                        CodiceAppalto = string.Empty;
                        CodiceCantiere = string.Empty;
                        CodiceCentroCosto = string.Empty;
                        // An empty quote is the default, so AggiornaQuoteFood receives empty
                        // quotas whenever the stay amount is not split.
                        var quote = new Model.QuoteFood();
                        switch (itemd.Tipo)
                        {
                            case "A":          //Acconto
                                // Advance usage is recorded for every document type except credit
                                // notes ("NC").
                                if (CassaCorrente.TipoDocumento != "NC") AggiornaUtilizzoAcconto(itemd.IdCassaAcconti, itemd.Id, Importo, itemd.CodiceIva);
                                break;
                            default:
                                if (!itemd.IdServizi.IsNullOrZero())
                                {
                                    // The service must exist in ElencoServizi, because its
                                    // htlTipoServizio is read without a null check.
                                    var servizio = ElencoServizi.FirstOrDefault(x => x.IdArticoli == itemd.IdServizi);
                                    if (servizio.htlTipoServizio == "A")
                                    {
                                        // Only positive stay amounts are split. For example,
                                        // 100.00 with a QuotaTotale of 30.00 posts 70.00 to the
                                        // stay subaccount and passes the quote to
                                        // AggiornaQuoteFood.
                                        if (Importo > 0 && (RaccordoCorrente.swDividereQuoteSoggiorno == true))
                                        {
                                            // The guest count defaults to the document's count. A
                                            // non-zero count read for the booking component of the
                                            // first matching charge takes bridator place.
                                            var NumeroOspiti = Libreria.FunzioniNumeriche.ToInt(CassaCorrente.NumeroOspiti);
                                            if (CassaCorrente.ListaAddebiti != null && CassaCorrente.ListaAddebiti.Count() > 0)
                                            {
                                                var addebito = CassaCorrente.ListaAddebiti.FirstOrDefault(x => x.IdServizi == itemd.IdServizi);
                                                if (addebito != null)
                                                {
                                                    if (!addebito.IdPrenotazioniComponenti.IsNullOrZero())
                                                    {
                                                        var TrovaNumeroOspiti = provider.LeggiOspiti((int)addebito.IdPrenotazioniComponenti, addebito.IdPrenotazioniAddebiti);
                                                        if (TrovaNumeroOspiti != 0) NumeroOspiti = TrovaNumeroOspiti;
                                                    }
                                                }
                                            }
                                            quote = Calcoloquote((int)itemd.IdServizi, itemd.Quantita, NumeroOspiti);
                                            Importo = Importo - quote.QuotaTotale;
                                        }
                                        clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto, RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);
                                        var SottoContoServizio = 0L;
                                        // With a shared database the subaccount is looked up by
                                        // id. FirstOrDefault returning null here would throw on
                                        // .Codice. Otherwise the stored code is used, and bridator cast
                                        // throws if SottocontoSoggiorno is null.
                                        if (RaccordoCorrente.swStessoDB == true && !RaccordoCorrente.IdSottocontoSoggiorno.IsNullOrZero()) SottoContoServizio = ListaSottoconti.FirstOrDefault(x => x.IdPianoconti == RaccordoCorrente.IdSottocontoSoggiorno).Codice;
                                        else SottoContoServizio = (long)(RaccordoCorrente.SottocontoSoggiorno);
                                        // The contra sign is the default. A complimentary line
                                        // switches to SegnoPartita and the complimentary
                                        // subaccount only when one is configured; otherwise it
                                        // stays on the stay subaccount with the contra sign.
                                        var Segno = SegnoControPartita;
                                        if (swOmaggio == true)
                                        {
                                            if (RaccordoCorrente.swStessoDB == true && !RaccordoCorrente.IdSottocontoOmaggio.IsNullOrZero())
                                            {
                                                SottoContoServizio = ListaSottoconti.FirstOrDefault(x => x.IdPianoconti == RaccordoCorrente.IdSottocontoOmaggio).Codice;
                                                Segno = SegnoPartita;
                                            }
                                            else if (RaccordoCorrente.SottocontoOmaggio != null && RaccordoCorrente.SottocontoOmaggio != 0)
                                            {
                                                SottoContoServizio = (long)RaccordoCorrente.SottocontoOmaggio;
                                                Segno = SegnoPartita;
                                            }
                                        }
                                        // With advances on the document, the stay amount is posted
                                        // to subaccount 0 tagged "A" instead of the stay
                                        // subaccount.
                                        if (swAcconto)
                                        {
                                            doc = "A";    //Acconto
                                            SottoContoServizio = 0;
                                        }
                                        swspese = true;
                                        AggiornoConto("G", itemd.CodiceIva, SottoContoServizio, Importo, Segno, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, doc, swOmaggio, string.Empty);
                                        // Quotas are posted with type "O", the same IVA code and
                                        // the same doc tag as the stay amount.
                                        AggiornaQuoteFood(quote, itemd.CodiceIva, doc, "O", swOmaggio);
                                    }
                                }
                                else
                                {
                                    // Detail lines without a service post the raw Valore, not the
                                    // complimentary-adjusted Importo, to subaccount 0 tagged "A",
                                    // and they do not set swspese.
                                    clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto, RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);
                                    AggiornoConto("G", itemd.CodiceIva, 0, itemd.Valore, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "A", swOmaggio, string.Empty);
                                }
                                break;
                        }
                    }
                }
                // Every charge, including those appended from deferred documents, is posted here.
                foreach (var addebito in CassaCorrente.ListaAddebiti)
                {
                    // swComanda is a shared field reset for each charge and set when the charge
                    // has an IdGestionePuntiAddebito.
                    swComanda = false;
                    if (!addebito.IdGestionePuntiAddebito.IsNullOrZero()) swComanda = true;
                    var quote = new Model.QuoteFood();
                    var swOmaggio = false;
                    // The shown discount is not subtracted. For example, Valore 50.00, Sconto
                    // 10.00 and ScontoEvidenziato 4.00 give 50.00 − (10.00 − 4.00) = 44.00.
                    var Importo = FunzioniNumeriche.ToDecimal(addebito.Valore) - (FunzioniNumeriche.ToDecimal(addebito.Sconto) - FunzioniNumeriche.ToDecimal(addebito.ScontoEvidenziato));
                    if (!addebito.swOmaggio.IsNullOrZero())
                    {
                        // A complimentary charge posts bridator full Valore, ignoring discounts.
                        Importo = FunzioniNumeriche.ToDecimal(addebito.Valore);
                        swOmaggio = true;
                    }
                    if (!Importo.IsNullOrZero())
                    {
                        CodiceAppalto = string.Empty;
                        CodiceCantiere = string.Empty;
                        CodiceCentroCosto = string.Empty;
                        // swFood is used only to decide whether a lunch ("L") meal mark is kept on
                        // the charge.
                        var swFood = false;
                        // A charge without a voucher is food only if bridator own merchandise group is
                        // food. A charge with a voucher counts as food if any charge sharing that
                        // voucher belongs to a food group.
                        if (string.IsNullOrEmpty(addebito.Buono))
                        {
                            var servizioFood = ElencoServizi.FirstOrDefault(x => x.IdArticoli == addebito.IdServizi);
                            if (servizioFood != null && !servizioFood.IdGruppoMerce.IsNullOrZero())
                            {
                                // First requires every group id set on a service to exist in
                                // ListaGruppiMerceologici; a missing group throws.
                                var gruppo = ListaGruppiMerceologici.First(x => x.IdGruppiMerceologici == servizioFood.IdGruppoMerce);
                                if (gruppo.swFood == true) swFood = true;
                            }
                        }
                        else
                        {
                            // The set being scanned includes the current charge itself; one food
                            // charge sharing the voucher is enough to mark all of them as food.
                            foreach (var addebitoBuono in CassaCorrente.ListaAddebiti.Where(x => x.Buono == addebito.Buono))
                            {
                                if (!addebitoBuono.IdServizi.IsNullOrZero())
                                {
                                    var servizioBuono = ElencoServizi.FirstOrDefault(x => x.IdArticoli == addebitoBuono.IdServizi);
                                    // Each charge sharing the voucher must have its service in
                                    // ElencoServizi, since servizioBuono is dereferenced without a
                                    // check.
                                    if (!servizioBuono.IdGruppoMerce.IsNullOrZero())
                                    {
                                        var gruppoBuono = ListaGruppiMerceologici.First(x => x.IdGruppiMerceologici == servizioBuono.IdGruppoMerce);
                                        if (gruppoBuono.swFood == true) swFood = true;
                                    }
                                }
                            }
                        }
                        // Charges without a service post nothing.
                        if (!addebito.IdServizi.IsNullOrZero())
                        {
                            var servizio = ElencoServizi.FirstOrDefault(x => x.IdArticoli == addebito.IdServizi);
                            // Non-stay services go through AggiornaServizio with the service's own
                            // IVA code and hotel-IVA flag, and with the charge's meal, department
                            // and quantity.
                            if (servizio.htlTipoServizio != "A")
                            {
                                string TipoServizio = CalcoloTipoServizio(addebito.IdServizi);
                                // This clears the lunch mark on the charge object itself, so the
                                // change remains in ListaAddebiti after export.
                                if (addebito.Pasto == "L" && !swFood) addebito.Pasto = null;
                                // Each call overwrites swspese, so bridator final value reflects the
                                // last non-stay service posted rather than any of them.
                                swspese = AggiornaServizio(addebito.IdServizi, TipoServizio, addebito.Pasto, addebito.IdReparto, servizio.htlTipoServizio, swAcconto, servizio.CodiceIva, servizio.swCodiceIvaServiziAlberghieri, Importo, addebito.Quantita, swOmaggio);
                            }
                            else
                            {
                                // SommerVal carries the amount to post, so Importo stays the full
                                // charge value.
                                var SommerVal = Importo;
                                // As in the detail loop, only positive amounts are split; the
                                // guest count comes from this charge's own booking component, with
                                // the document count used when that lookup returns 0.
                                if (Importo > 0 && (RaccordoCorrente.swDividereQuoteSoggiorno == true))
                                {
                                    var NumeroOspiti = Libreria.FunzioniNumeriche.ToInt(CassaCorrente.NumeroOspiti);
                                    if (!addebito.IdPrenotazioniComponenti.IsNullOrZero())
                                    {
                                        var TrovaNumeroOspiti = provider.LeggiOspiti((int)addebito.IdPrenotazioniComponenti, addebito.IdPrenotazioniAddebiti);
                                        if (TrovaNumeroOspiti != 0) NumeroOspiti = TrovaNumeroOspiti;
                                    }
                                    quote = Calcoloquote((int)addebito.IdServizi, addebito.Quantita, NumeroOspiti);
                                    SommerVal = SommerVal - quote.QuotaTotale;
                                }
                                clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto, RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);
                                var SottoContoServizio = 0L;
                                if (RaccordoCorrente.swStessoDB == true && !RaccordoCorrente.IdSottocontoSoggiorno.IsNullOrZero()) SottoContoServizio = ListaSottoconti.FirstOrDefault(x => x.IdPianoconti == RaccordoCorrente.IdSottocontoSoggiorno).Codice;
                                else SottoContoServizio = (long)(RaccordoCorrente.SottocontoSoggiorno);
                                var Segno = SegnoControPartita;
                                if (swOmaggio == true)
                                {
                                    if (RaccordoCorrente.swStessoDB == true && !RaccordoCorrente.IdSottocontoOmaggio.IsNullOrZero())
                                    {
                                        SottoContoServizio = ListaSottoconti.FirstOrDefault(x => x.IdPianoconti == RaccordoCorrente.IdSottocontoOmaggio).Codice;
                                        Segno = SegnoPartita;
                                    }
                                    else if (RaccordoCorrente.SottocontoOmaggio != null && RaccordoCorrente.SottocontoOmaggio != 0)
                                    {
                                        SottoContoServizio = (long)RaccordoCorrente.SottocontoOmaggio;
                                        Segno = SegnoPartita;
                                    }
                                }
                                if (swAcconto)
                                {
                                    doc = "A";    //Acconto
                                    SottoContoServizio = 0;
                                }
                                swspese = true;
                                // The stay amount is posted under the service's IVA code, not one
                                // taken from the charge.
                                AggiornoConto("G", servizio.CodiceIva, SottoContoServizio, SommerVal, Segno, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, doc, swOmaggio, string.Empty);
                                AggiornaQuoteFood(quote, servizio.CodiceIva, doc, "O", swOmaggio);
                            }
                        }
                    }
                }
            }
            else
            {
                // Detail-based posting used when guest-revenue mode is off or no charges were
                // found.
                foreach (var itemd in CassaCorrente.ListaDettaglio)
                {
                    swComanda = false;
                    var swOmaggio = false;
                    var Importo = FunzioniNumeriche.ToDecimal(itemd.Valore);
                    if (!itemd.ImportoOmaggio.IsNullOrZero())
                    {
                        Importo = FunzioniNumeriche.ToDecimal(itemd.Quantita * itemd.ImportoOmaggio);
                        swOmaggio = true;
                    }
                    if (!Importo.IsNullOrZero())
                    {
                        // doc is reset for each line here, so no tag carries over between lines in
                        // this branch.
                        doc = string.Empty;
                        CodiceAppalto = string.Empty;
                        CodiceCantiere = string.Empty;
                        CodiceCentroCosto = string.Empty;
                        var QuoteF = new Model.QuoteFood();
                        var servizio = new LibreriaMagazzino.Model.Articoli();
                        switch (itemd.Tipo)
                        {
                            case "A":          //Acconto
                                if (CassaCorrente.TipoDocumento != "NC") AggiornaUtilizzoAcconto(itemd.IdCassaAcconti, itemd.Id, Importo, itemd.CodiceIva);
                                // continue skips the service posting for advance lines, unlike the
                                // break used in the charge-mode loop.
                                continue;
                            case "R":
                                // "R" lines post nothing in this branch.
                                continue;
                            default:
                                // servizio becomes null when the line's service is not found; the
                                // checks below cope with that.
                                servizio = ElencoServizi.FirstOrDefault(x => x.IdArticoli == itemd.IdServizi);
                                break;
                        }
                        // Unlike the charge branch, any non-zero amount is split, negative ones
                        // included, and the guest count is always the document's NumeroOspiti.
                        if ((servizio != null) && (servizio.htlTipoServizio == "A") && (Importo != 0) && RaccordoCorrente.swDividereQuoteSoggiorno == true)
                        {
                            QuoteF = Calcoloquote((int)itemd.IdServizi, itemd.Quantita, (int?)CassaCorrente.NumeroOspiti);
                            Importo = Importo - QuoteF.QuotaTotale;
                        }
                        var TipoServizio = CalcoloTipoServizio(itemd.IdServizi);
                        //Recupero info servizio IVA alberghiera
                        var servicetypeH = string.Empty;
                        // When no service is found, AggiornaServizio receives an empty service
                        // type and a false hotel-IVA flag.
                        bool? swCodiceIvaServiziH = false;
                        if (servizio != null)
                        {
                            servicetypeH = servizio.htlTipoServizio;
                            swCodiceIvaServiziH = servizio.swCodiceIvaServiziAlberghieri;
                        }
                        // Quantity is passed as 1 while Importo already covers the whole line; the
                        // meal is null and the IVA code comes from the detail line.
                        swspese = AggiornaServizio(itemd.IdServizi, TipoServizio, null, itemd.IdReparto, servicetypeH, swAcconto, itemd.CodiceIva, swCodiceIvaServiziH, Importo, 1, swOmaggio);
                        // Quotas are posted with the computed TipoServizio rather than the fixed
                        // "O" used in the guest branch.
                        AggiornaQuoteFood(QuoteF, itemd.CodiceIva, doc, TipoServizio, swOmaggio);
                    }
                }
            }
            // Tourist tax is posted as bridator own line under the structure's IVA code, and it counts
            // as detail for the "no detail" check.
            if (!CassaCorrente.TassaSoggiorno.IsNullOrZero())
            {
                clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto, RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);
                var SottoContoTaxS = 0L;
                // With a shared database the tourist-tax subaccount is found by id; otherwise the
                // stored code is cast, which requires SottocontoTassaSoggiorno to be set.
                if (RaccordoCorrente.swStessoDB == true && !RaccordoCorrente.IdSottocontoTaxSoggiorno.IsNullOrZero()) SottoContoTaxS = ListaSottoconti.FirstOrDefault(x => x.IdPianoconti == RaccordoCorrente.IdSottocontoTaxSoggiorno).Codice;
                else SottoContoTaxS = (long)RaccordoCorrente.SottocontoTassaSoggiorno;
                AggiornoConto("G", StrutturaCorrente.CodiceIvaTassaSoggiorno, SottoContoTaxS, CassaCorrente.TassaSoggiorno, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, string.Empty, false, string.Empty);
                swspese = true;
            }
            // Cost-centre codes are recomputed here because the fallback, discount and advance
            // postings below all use the current field values.
            clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto, RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);
            if (!swspese)
            {
                // The message holds the document type, short date and number, and is appended only
                // if the same text is not already present in ErroriEsporta.
                var temp = "Il documento " + CassaCorrente.TipoDocumento + "-" + CassaCorrente.DataDocumento.ToShortDateString() + "-" + CassaCorrente.NumeroDocumento.ToString() + " non ha dettaglio" + Environment.NewLine;
                if (!ErroriEsporta.Contains(temp)) ErroriEsporta = ErroriEsporta + temp;
                var SottoContoServizi = 0L;
                if (RaccordoCorrente.swStessoDB == true && !RaccordoCorrente.IdSottocontoSoggiorno.IsNullOrZero()) SottoContoServizi = ListaSottoconti.FirstOrDefault(x => x.IdPianoconti == RaccordoCorrente.IdSottocontoSoggiorno).Codice;
                else SottoContoServizi = (long)RaccordoCorrente.SottocontoSoggiorno;
                doc = string.Empty;
                // In the fallback, doc is "A" when the document has no advances and empty when it
                // has them.
                if (!swAcconto) doc = "A";
                foreach (var iva in CassaCorrente.ListaIva)
                {
                    // Each IVA entry is posted gross. For example, Imponibile 100.00 and Imposta
                    // 22.00 post 122.00 to the stay subaccount.
                    var totIva = iva.Imponibile + FunzioniNumeriche.ToDecimal(iva.Imposta);
                    AggiornoConto("G", iva.CodiceIva, SottoContoServizi, totIva, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, doc, false, string.Empty);
                }
            }

            //stampo sconto cassa
            if (!CassaCorrente.ScontoCassa.IsNullOrZero()) AggiornoConto("G", "", 0, CassaCorrente.ScontoCassa, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "SC", false, string.Empty);
            //calcolo iva per sconto documento
            if (!CassaCorrente.Sconto.IsNullOrZero())
            {
                // The document discount is treated as gross. Bridator IVA is extracted with the
                // ledger's IVA code and only the net part is posted, except on "RF" documents,
                // where the gross discount is posted.
                var ivasconto = Libreria.Varie.CalcoloImposta((decimal)CassaCorrente.Sconto, RaccordoCorrente.CodiceIvaSezionale, true);
                // If CalcoloImposta returns 22.00 for a discount of 122.00, the net 100.00 is
                // posted, tagged "S" with SegnoPartita.
                var sconto = (decimal)CassaCorrente.Sconto - ivasconto;
                // Receipts ("RF") post the gross discount; every other document type posts the net
                // amount.
                if (CassaCorrente.TipoDocumento == "RF") AggiornoConto("G", "", 0, CassaCorrente.Sconto, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "S", false, string.Empty);
                else AggiornoConto("G", "", 0, sconto, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "S", false, string.Empty);
            }
            // On invoices, advances already collected through "ID" or "CP" documents are moved
            // from a general posting tagged "CPU" to the customer.
            if (CassaCorrente.TipoDocumento == "FT")
            {
                decimal TotAcconto = 0;
                // Sums Valore of the "A" detail lines, reading each line's advance document
                // through provider to check its type.
                foreach (var i in CassaCorrente.ListaDettaglio)
                {
                    if (i.Tipo == "A")
                    {
                        var cas = provider.LeggiCassaID(i.IdCassaAcconti);
                        if (cas.TipoDocumento == "ID" || cas.TipoDocumento == "CP") TotAcconto = TotAcconto + FunzioniNumeriche.ToDecimal(i.Valore);
                    }
                }
                // For the licence value checked here the total is zeroed, so no advance postings
                // are made.
                if (Libreria.InfoGlobali.LicenzaUso == "665") TotAcconto = 0;
                if (TotAcconto != 0)
                {
                    if (TotAcconto != 0)
                    {
                        // The same total is posted twice: to subaccount 0 tagged "CPU" with
                        // SegnoPartita, and to the customer code of EsportaCorrente.Clifor with
                        // the contra sign.
                        AggiornoConto("G", "", 0, TotAcconto, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "CPU", false, string.Empty);
                        AggiornoConto("C", "", EsportaCorrente.Clifor.Codice, TotAcconto, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "C", false, string.Empty);
                    }
                }
            }
        }
    }
}
