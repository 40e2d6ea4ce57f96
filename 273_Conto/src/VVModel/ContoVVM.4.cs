/*
 * Builds the bills (Cassa objects in ListaCassa) for the recipients in ListaDestinatariConto,
 * using CassaCorrente as the shared "current bill" that ImpostaConto returns for each step. A
 * first pass sends each recipient's grouped charges, and any tourist tax still owed, to the bill
 * chosen by IndividuaConto, counting free stays, tips and guests along the way. The bills are then
 * sorted and discounts are derived from the gap between printed and actual totals. Next, each
 * recipient's unpaid earlier receipts are folded into their client bill, bills with nothing on
 * them are dropped, and remaining advances and deposits are attached. A final stage warns about
 * agency bills with no client, turns the single bill into one summary line when TipoConto is "A",
 * and attaches a stay bonus.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using Libreria;
using Conto.Model;
using Conto.DataAccess;
using LibreriaHotel.Model;
using System.Windows;
namespace Conto.VVModel;

public partial class ContoVVM : INotifyPropertyChanged
{
    /// <summary>
    /// Results go into ListaCassa and CassaCorrente, not a return value; the method can show
    /// message boxes and returns early when TipoConto is "A" and the bill count is not exactly one.
    /// </summary>
    internal void PreparaConti()
    {
        // Quantity used on the single summary line built for TipoConto "A"; it stays 1.
        int apc = 1;
        ListaCassa = new ObservableCollection<Cassa>();
        // ListaReparti must contain departments with TipoProduzione 1 and 4, since First throws
        // InvalidOperationException when nothing matches.
        int e = ListaReparti.First(x => x.TipoProduzione == 1).Id;
        int p = ListaReparti.First(x => x.TipoProduzione == 4).Id;
        // TipoProduzione 6 is optional; idtassa 0 stands for "no tax department" and is tested
        // before the tax department's section is read.
        int idtassa = ListaReparti.FirstOrDefault(x => x.TipoProduzione == 6) != null ? ListaReparti.First(x => x.TipoProduzione == 6).Id : 0;

        // s is the number of recipients, used as the guest count of a bill when bills are not
        // split per room; with three recipients, NumeroOspiti becomes 3.
        int s = 0;
        foreach(var destinatario in ListaDestinatariConto)
            s++;
        foreach (var destinatario in ListaDestinatariConto)
        {
            // When only tourist tax is being billed, charges are skipped and only the tax block
            // below runs.
            if(!swSoloTassaSoggiorno)
            {
                bool swqta = false;
                // Sorting by Addebito then Id makes the order in which bills are reached, and
                // details registered, repeatable.
                foreach (var addebito in destinatario.ListaAddebitiRaggruppati.OrderBy(z => z.Addebito).ThenBy(z => z.Id))
                {
                    // Cleared before each charge is routed to a bill.
                    IdAnagraficaFatturazione = null;
                    byte conto = IndividuaConto(e, p,idtassa, destinatario, addebito.Addebito, addebito.IdReparto, addebito.Servizio.htlTipoServizio);
                    CassaCorrente = ImpostaConto(destinatario, conto, destinatario.Camera, addebito.Addebito, addebito.Reparto.Sezionale, addebito.IdClifor);

                    // Only the first charge of service type "A" per recipient is examined. If it
                    // is fully discounted (value equals discount, both nonzero), it counts as one
                    // more free stay on bridator bill.
                    if (!swqta == true && addebito.Servizio.htlTipoServizio == "A")
                    {
                        swqta = true;
                        if (!addebito.Valore.IsNullOrZero() && !addebito.Sconto.IsNullOrZero() && addebito.Valore == addebito.Sconto)
                        {
                            // Null is turned into 0 first because null + 1 stays null under
                            // nullable arithmetic; a null count thus ends at 1.
                            if (CassaCorrente.NumeroGratuita.IsNullOrZero())
                                CassaCorrente.NumeroGratuita = 0;
                            CassaCorrente.NumeroGratuita = (byte?)(CassaCorrente.NumeroGratuita + 1);
                        }
                    }
                    if (CassaCorrente.Acconto != null)
                        CassaCorrente.TotaleDocumento = CassaCorrente.TotaleDocumento - CassaCorrente.Acconto;

                    // The grouped charge is matched by hash against the recipient's individual
                    // charges. If nothing matches, the grouped line itself goes on the bill;
                    // otherwise every matching individual charge is added in bridator place.
                    if (destinatario.ListaAddebiti.FirstOrDefault(x => x.HashCode == addebito.GetHashCode()) == null)
                        CassaCorrente.ListaAddebiti.Add(addebito);
                    else
                    {
                        foreach (var tr in destinatario.ListaAddebiti.Where(x => x.HashCode == addebito.GetHashCode()))
                            CassaCorrente.ListaAddebiti.Add(tr);
                    }
                    // Charges whose service is flagged as a tip add their printed total to the
                    // bill's tip amount.
                    if (addebito.Servizio.htlswServizioMance == true)
                        CassaCorrente.AmmontareMance = CassaCorrente.AmmontareMance.AggiungiValore(addebito.TotaleStampa);
                    // The guest count is set only once per bill, on the first charge that reaches
                    // it; per room it counts recipients sharing that room, e.g. two recipients in
                    // the same room give 2.
                    if (CassaCorrente.NumeroOspiti == null)
                    {
                        if (!swContoPerCamera)
                            CassaCorrente.NumeroOspiti = (short)s;
                        else
                            CassaCorrente.NumeroOspiti = (short)ListaDestinatariConto.Where(x => x.Camera == CassaCorrente.Camera).Count();
                    }
                    // Called after the charge lines are added, for every grouped charge.
                    RegistraDettaglio(CassaCorrente, addebito);
                }
            }
            // Tourist tax is added for TipoConto "D" or when tax calculation is switched on, even
            // when charges were skipped.
            if(TipoConto=="D" || swCalcoloTassaSoggiorno)
            {
                // Only the part of the tax not yet collected is billed; a zero or null remainder
                // adds nothing.
                decimal? tassa = destinatario.TassaSoggiornoDovuta.SottraiValore(destinatario.TassaSoggiornoEffettuata);
                if (!tassa.IsNullOrZero())
                {
                    // Tax goes on the client bill "C" unless the recipient's tax is billed to the
                    // account and not forced onto the client, which gives "A".
                    string tipoconto = "C";
                    if (destinatario.swTassaSoggiornoPerConto == true && destinatario.swForzaturaTassaCliente != true)
                        tipoconto = "A";
                    // With tax only, no routing is done and bill 1 is used.
                    byte conto = 1;
                    if (!swSoloTassaSoggiorno)
                        conto = IndividuaConto(e, p, idtassa,destinatario, tipoconto, idtassa, "S");
                    // The tax department's section is used only when the department exists and bridator
                    // section is nonzero.
                    if (idtassa != 0 && !ListaReparti.First(x => x.Id == idtassa).Sezionale.IsNullOrZero())
                        CassaCorrente = ImpostaConto(destinatario, conto, destinatario.Camera, tipoconto, ListaReparti.First(x => x.Id == idtassa).Sezionale);
                    else
                        CassaCorrente = ImpostaConto(destinatario, conto, destinatario.Camera, tipoconto);
                    // Tax raises both the tax field and the overall total; the document total is
                    // then recomputed as overall total minus advance.
                    CassaCorrente.TassaSoggiorno = CassaCorrente.TassaSoggiorno.AggiungiValore(tassa);
                    CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo.AggiungiValore(tassa);
                    CassaCorrente.TotaleDocumento = CassaCorrente.TotaleComplessivo.SottraiValore(CassaCorrente.Acconto);
                    // Records which recipients make up this bill's tax.
                    CassaCorrente.ListaComponentiTassaSoggiorno.Add(destinatario);
                }
            }
        }
        // Per-room bills sort by bill number only; otherwise by room first, then bill number.
        if (swContoPerCamera)
            ListaCassa = new ObservableCollection<Cassa>(ListaCassa.OrderBy(o => o.Conto));
        else
            ListaCassa = new ObservableCollection<Cassa>(ListaCassa.OrderBy(o => o.Camera).ThenBy(o => o.Conto));
        foreach (var cassa in ListaCassa)
        {
            // saldo is the sum of printed totals minus the sum of actual totals; printed 120 and
            // actual 100 give 20, which is added to the discount and taken off the document total.
            decimal? saldo = FunzioniNumeriche.SottraiValore(cassa.ListaAddebiti.Select(x => x.TotaleStampa).Sum(), cassa.ListaAddebiti.Select(x => x.Totale).Sum());
            cassa.Sconto = FunzioniNumeriche.AggiungiValore(cassa.Sconto, saldo);
            // A zero discount is stored as null so it is neither subtracted nor kept as a value.
            if (cassa.Sconto == 0)
                cassa.Sconto = null;
            if(cassa.Sconto != null)
                cassa.TotaleDocumento = cassa.TotaleDocumento - cassa.Sconto;
        }

        if (!swSoloTassaSoggiorno)
        {
            foreach (var destinatario in ListaDestinatariConto)
            {
                byte conto = 1;
                if(!swSoloTassaSoggiorno)
                    conto = IndividuaConto(e, p, idtassa, destinatario, "C", p, "S");
                CassaCorrente = ImpostaConto(destinatario, conto, destinatario.Camera, "C");
                // New lines are numbered after the details already on the client bill.
                int ordine = CassaCorrente.ListaDettaglio.Count();
                // Each unpaid earlier receipt adds bridator totals to the recipient's client bill. It
                // then adds a reference line of type "R", followed by copies of bridator body lines,
                // numbered after the details already on the bill.
                foreach (Cassa refertatura in provider.CaricaNonPagati(destinatario.Id))
                {
                    // Each unpaid receipt's advance, tax, total and discount are added to the
                    // client bill; its document total feeds both totals here.
                    CassaCorrente.Acconto = FunzioniNumeriche.AggiungiValore(CassaCorrente.Acconto, refertatura.Acconto);
                    CassaCorrente.TassaSoggiorno = FunzioniNumeriche.AggiungiValore(CassaCorrente.TassaSoggiorno, refertatura.TassaSoggiorno);
                    CassaCorrente.TotaleDocumento = FunzioniNumeriche.AggiungiValore(CassaCorrente.TotaleDocumento, refertatura.TotaleDocumento);
                    CassaCorrente.TotaleComplessivo = FunzioniNumeriche.AggiungiValore(CassaCorrente.TotaleComplessivo, refertatura.TotaleDocumento);
                    CassaCorrente.Sconto = FunzioniNumeriche.AggiungiValore(CassaCorrente.Sconto, refertatura.Sconto);
                    Cassadettaglio dettaglio = new Cassadettaglio();
                    ordine++;
                    dettaglio.Ordine = (short)ordine;
                    dettaglio.Tipo = "R";
                    string numero = refertatura.NumeroFiscale;
                    // The fiscal number is used only when present and the hotel flag is true;
                    // otherwise the reference reads document number slash section, e.g. "15/2".
                    if (string.IsNullOrEmpty(numero) || DatiGeneraliHotel.swNumeroFiscale == null || DatiGeneraliHotel.swNumeroFiscale == false)
                        numero = refertatura.NumeroDocumento.ToString() + "/" + refertatura.Sezionale.ToString("0");
                    // Receipts without a receipt number are referenced as "r.f.", the others as
                    // "scontrino".
                    if (refertatura.NumeroScontrino.IsNullOrZero())
                        dettaglio.Descrizione = "Rif. r.f. nr. " + numero + " del " + refertatura.DataDocumento.ToShortDateString();
                    else
                        dettaglio.Descrizione = "Rif. scontrino " + refertatura.NumeroFiscale + " del " + refertatura.DataDocumento.ToShortDateString();
                    // Links the reference line to the earlier receipt it stands for.
                    dettaglio.IdCassaDifferita = refertatura.Id;
                    CassaCorrente.ListaDettaglio.Add(dettaglio);
                    foreach (Cassadettaglio dettre in refertatura.ListaDettaglio)
                    {
                        // Advance lines of the old receipt become advance entries rather than body
                        // lines, with amount and residual both set to the line value.
                        if (dettre.Tipo == "A")
                        {
                            Cassaacconti acconto = new Cassaacconti();
                            GestioneDB.CopiaProprieta(dettre, acconto);
                            acconto.Id = dettre.IdCassaAcconti.Value;
                            acconto.Importo = dettre.Valore.ToDecimal();
                            acconto.Residuo = dettre.Valore.ToDecimal();
                            acconto.CassaAcconto = provider.LeggiCassaAcconto(dettre.IdCassaAcconti);
                            CassaCorrente.ListaAcconti.Add(acconto);
                            // Only advances whose document type is "RF" or "FT" raise the overall
                            // total.
                            if (acconto.CassaAcconto.TipoDocumento == "RF" || acconto.CassaAcconto.TipoDocumento == "FT")
                                CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo.AggiungiValore(dettre.Valore);
                        }
                        else
                        {
                            // Body lines are cloned, renumbered, and given Id 0 so the copy does
                            // not carry the source row's key.
                            ordine++;
                            Cassadettaglio dettagliocorpo = dettre.Clone() as Cassadettaglio;
                            dettagliocorpo.Ordine = (short)ordine;
                            dettagliocorpo.Id = 0;
                            // An empty description is filled from the services list first, then
                            // from the arrangements list.
                            if (string.IsNullOrEmpty(dettagliocorpo.Descrizione) && dettagliocorpo.IdServizi != null)
                            {
                                if (ListaServizi.FirstOrDefault(x => x.Id == dettagliocorpo.IdServizi) != null)
                                    dettagliocorpo.Descrizione = ListaServizi.First(x => x.Id == dettagliocorpo.IdServizi).Descrizione;
                                else if (ListaArrangiamenti.FirstOrDefault(x => x.Id == dettagliocorpo.IdServizi) != null)
                                    dettagliocorpo.Descrizione = ListaArrangiamenti.First(x => x.Id == dettagliocorpo.IdServizi).Descrizione;
                            }
                            CassaCorrente.ListaDettaglio.Add(dettagliocorpo);
                        }
                    }
                }
            }
        }
        // Drops bills whose document total, free-stay count and advance are all null or zero.
        ListaCassa = new ObservableCollection<Cassa>(ListaCassa.Where(x => !(x.TotaleDocumento.IsNullOrZero() && x.NumeroGratuita.IsNullOrZero() && x.Acconto.IsNullOrZero())));
        // Only advances with a positive residual are placed on a bill.
        foreach (var destinatario in ListaDestinatariConto)
            if (destinatario.ListaAcconti != null && destinatario.ListaAcconti.Count() != 0)
                foreach (var item in destinatario.ListaAcconti.Where(x=>x.Residuo>0))
                {
                    Cassa? cassa = null;
                    if (!swContoPerCamera)
                    {
                        // Without per-room bills, an account advance goes to the first agency bill
                        // only when the recipient's client has relation type 12975; otherwise it
                        // goes to the first non-agency bill.
                        if (item.swPerconto && destinatario.IdClifor != null && ListaClifor.First(x => x.Id == destinatario.IdClifor).htlTipoRapporto == 12975)
                            cassa = ListaCassa.FirstOrDefault(x => x.Addebito == "A");
                        else
                            cassa = ListaCassa.FirstOrDefault(x => x.Addebito != "A");
                    }
                    else
                    {
                        if(item.swPerconto)
                            cassa = ListaCassa.FirstOrDefault(x => x.Addebito == "A" && x.Camera == destinatario.Camera);
                        else
                            cassa = ListaCassa.FirstOrDefault(x => x.Addebito != "A" && x.Camera == destinatario.Camera);
                        // Per room, an account advance falls back to the room's non-agency bill
                        // when the room has no agency bill.
                        if (cassa == null && item.swPerconto)
                            cassa = ListaCassa.FirstOrDefault(x => x.Addebito != "A" && x.Camera == destinatario.Camera);
                    }
                    if (cassa != null)
                    {
                        // "RF" and "FT" advances are added once per Id; outside TipoConto "A" they
                        // raise the bill's advance, while in "A" mode they lower the current
                        // bill's totals instead.
                        if (item.CassaAcconto.TipoDocumento == "RF" || item.CassaAcconto.TipoDocumento == "FT")
                        {
                            Cassaacconti acc = cassa.ListaAcconti.FirstOrDefault(x => x.Id == item.Id);
                            if (acc == null)
                            {
                                if (TipoConto != "A")
                                {
                                    cassa.ListaAcconti.Add(item);
                                    cassa.Acconto = cassa.Acconto.AggiungiValore(item.Residuo);
                                }
                                else
                                {
                                    CassaCorrente.TotaleDocumento = CassaCorrente.TotaleDocumento.SottraiValore(item.Residuo);
                                    CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo.SottraiValore(item.Residuo);
                                    cassa.ListaAcconti.Add(item);
                                }
                            }
                        }
                        else
                        {
                            // Other advance types count as a deposit, added once per Id.
                            Cassaacconti acc = cassa.ListaAcconti.FirstOrDefault(x => x.Id == item.Id);
                            if(acc==null)
                            {
                                cassa.ListaAcconti.Add(item);
                                cassa.CaparraDeposito = cassa.CaparraDeposito.AggiungiValore(item.Residuo);
                                // For the listed licence values, or when the hotel flag is set, a
                                // note shows the deposit to deduct.
                                if((InfoGlobali.LicenzaUso == "335" || InfoGlobali.LicenzaUso == "843" || InfoGlobali.LicenzaUso == "859" || DatiGeneraliHotel.swEsposizioneCaparra == true) && cassa.CaparraDeposito != null)
                                    cassa.Note="A detrarre caparra per " + cassa.CaparraDeposito.ToString() + " Euro";

                            }

                        }
                    }

                }
        // In "A" mode, only advances of type "CP", "ID" or "DC" stay on the current bill.
        if (TipoConto == "A")
            CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>(CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.TipoDocumento=="CP" || x.CassaAcconto.TipoDocumento == "ID" ||  x.CassaAcconto.TipoDocumento == "DC"));

        // Any agency bill with no client Id triggers a single warning.
        bool swcliente = false;
        foreach(var x in ListaCassa.Where(x=>x.Addebito=="A"))
            if (x.IdCliente.IsNullOrZero())
                swcliente = true;
        if(swcliente)
            MessageBox.Show("ATTENZIONE! Conto agenzia/ditta senza indicazione del soggetto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        if (TipoConto == "A")
        {
            // "A" mode needs exactly one bill; otherwise an error is shown and the bonus step is
            // skipped.
            if (ListaCassa.Count() != 1)
            {
                MessageBox.Show("Tipo calcolo non compatibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            CassaCorrente = ListaCassa[0];
            // The details are replaced by one line covering the stay dates, priced at the whole
            // document total and using the hotel-services VAT code.
            CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
            CassaCorrente.ListaDettaglio.Add(new Cassadettaglio() { Descrizione = "Acconto soggiorno dal " + DestinatarioIntestazione.DataArrivo.ToShortDateString() + " al " + DestinatarioIntestazione.DataPartenza.ToShortDateString(), Ordine = 1, Quantita = apc, ValoreUnitario = CassaCorrente.TotaleDocumento, Valore = CassaCorrente.TotaleDocumento, CodiceIva = DatiGeneraliHotel.CodiceIvaServiziAlberghieri });
            
        }
        // The bonus is attached to the first non-agency bill only if its code is unused and on no
        // bill yet; with no such bill it is skipped.
        if (!DestinatarioIntestazione.ImportoBonus.IsNullOrZero())
        {
            // The bonus is attached only if bridator code has not been used yet and is not already on a
            // bill. It goes to the first non-agency bill, and is skipped if there is none.
            if (!provider.CheckUtilizzoBonus(DestinatarioIntestazione.CodiceBonus) && ListaCassa.FirstOrDefault(x => x.CodiceBonus == DestinatarioIntestazione.CodiceBonus) == null)
            {
                Cassa cassa = ListaCassa.FirstOrDefault(x => x.Addebito != "A");
                if (cassa != null)
                {
                    cassa.CodiceBonus = DestinatarioIntestazione.CodiceBonus;
                    cassa.ImportoBonus = DestinatarioIntestazione.ImportoBonus;
                }
            }
        }
    }
}
