/*
 * Turns hotel charges into detail lines on the bill being built, and decides which numbered
 * sub-account of a booking each charge is billed to. RegistraDettaglio either merges a charge into
 * a matching line or appends a new one, then updates the bill totals on CassaCorrente or on the
 * passed Cassa. IndividuaConto looks the booking's recipient up in ListaDestinatariConto and
 * searches its account rules by charge type and department. When nothing matches, it falls back to
 * a nearby or new account number and usually records a new rule, so later calls for the same case
 * find it. It may also set IdAnagraficaFatturazione as a side effect.
 */
using Conto.Model;
using LibreriaHotel;
using LibreriaHotel.Model;
using LibreriaModelStampe.ModelDocumenti;
using LibreriaStampe.Classi;
using LibreriaWS;
using Main;
using Main.VVModel;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Markup;

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Adds one charge to the bill: either merges it into an existing line with the same
        /// service, department and price, or appends bridator own itemised line, and keeps the bill
        /// totals in step.
        /// </summary>
        private void RegistraDettaglio(Conto.Model.Cassa cassa, Conto.Model.Addebiti addebito)
        {
            // Net unit value is price minus discount plus any highlighted discount, e.g. Valore
            // 100, Sconto 10, ScontoEvidenziato 5 gives 95.
            decimal valoreunitarionettonetto = addebito.Valore - addebito.Sconto;
            if (addebito.ScontoEvidenziato != null) valoreunitarionettonetto = valoreunitarionettonetto + (decimal)addebito.ScontoEvidenziato;
            // A charge whose net value is zero adds nothing to the bill unless it is marked as
            // free (swOmaggio).
            if (valoreunitarionettonetto != 0 || addebito.swOmaggio.GetValueOrDefault())
            {

                // Grouping always applies when TipoConto is not "F". Under "F", it applies only
                // when the grouping flag for the charge's kind is on:
                // swRaggruppamentoArrangiamenti for type "A" services, swRaggruppamentoAddebiti
                // for all others.
                if (TipoConto != "F" || (swRaggruppamentoAddebiti && addebito.Servizio.htlTipoServizio != "A") || (swRaggruppamentoArrangiamenti && addebito.Servizio.htlTipoServizio == "A"))
                {
                    Cassadettaglio cassadettaglio = null;
                    // For per-person type "A" services, Quantita is part of the match key, so
                    // charges with different quantities stay on separate lines.
                    if (addebito.Servizio.htlTipoServizio == "A" && addebito.Servizio.htlswAddebitoPersona.GetValueOrDefault())
                    {
                        // Free charges are matched on ImportoOmaggio against the full Valore,
                        // because their ValoreUnitario is stored as zero.
                        if (addebito.swOmaggio.GetValueOrDefault()) { cassadettaglio = cassa.ListaDettaglio.FirstOrDefault(x => x.IdServizi == addebito.IdServizi && x.IdReparto == addebito.IdReparto && x.ImportoOmaggio == addebito.Valore && x.Quantita == addebito.Quantita); }
                        else
                        {
                            cassadettaglio = cassa.ListaDettaglio.FirstOrDefault(x => x.IdServizi == addebito.IdServizi && x.IdReparto == addebito.IdReparto && x.ValoreUnitario == valoreunitarionettonetto && x.Quantita == addebito.Quantita);
                        }
                    }
                    else
                    {
                        if (addebito.swOmaggio.GetValueOrDefault()) { cassadettaglio = cassa.ListaDettaglio.FirstOrDefault(x => x.IdServizi == addebito.IdServizi && x.IdReparto == addebito.IdReparto && x.ImportoOmaggio == addebito.Valore); }
                        else
                        {
                            cassadettaglio = cassa.ListaDettaglio.FirstOrDefault(x => x.IdServizi == addebito.IdServizi && x.IdReparto == addebito.IdReparto && x.ValoreUnitario == valoreunitarionettonetto);
                        }
                    }
                    // No matching line exists, so a new one is created with zero value; the merge
                    // code below then adds this first charge to it like any other.
                    if (cassadettaglio == null)
                    {
                        cassadettaglio = new Conto.Model.Cassadettaglio();
                        cassadettaglio.TipoServizio = addebito.Servizio.htlTipoServizio;
                        cassadettaglio.Descrizione = addebito.Servizio.Descrizione;
                        // When LicenzaUso is "84", the first three characters of the department
                        // description are put in front of the line text.
                        if (Libreria.InfoGlobali.LicenzaUso == "84") cassadettaglio.Descrizione = addebito.Reparto.Descrizione.Substring(0, 3) + "-" + cassadettaglio.Descrizione;
                        cassadettaglio.IdServizi = addebito.IdServizi;
                        cassadettaglio.IdReparto = addebito.IdReparto;
                        cassadettaglio.ValoreUnitario = valoreunitarionettonetto;
                        if (addebito.swOmaggio.GetValueOrDefault()) { cassadettaglio.ImportoOmaggio = addebito.Valore; cassadettaglio.ValoreUnitario = 0; }
                        cassadettaglio.CodiceIva = VarieHotel.CodiceIvaServizio(addebito.Servizio.CodiceIva, addebito.Servizio.swCodiceIvaServiziAlberghieri, DatiGeneraliHotel.CodiceIvaServiziAlberghieri);
                        cassa.ListaDettaglio.Add(cassadettaglio);
                        // Per-person lines get their quantity only here, at creation; later merges
                        // into them add guests and amounts, not quantity.
                        if (addebito.Servizio.htlTipoServizio == "A" && addebito.Servizio.htlswAddebitoPersona.GetValueOrDefault()) cassadettaglio.Quantita = addebito.Quantita;
                        cassadettaglio.Valore = 0;
                    }
                    if (addebito.Servizio.htlTipoServizio == "A" && addebito.Servizio.htlswAddebitoPersona.GetValueOrDefault())
                    {
                        // Each per-person charge merged here counts as one more guest on the line,
                        // and its printed total is added to the line value and to CassaCorrente.
                        cassadettaglio.NumeroOspiti = (short?)Libreria.FunzioniNumeriche.AggiungiValore(cassadettaglio.NumeroOspiti, 1);
                        cassadettaglio.Valore = cassadettaglio.Valore + addebito.TotaleStampa;
                        CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo + addebito.TotaleStampa;
                        CassaCorrente.TotaleDocumento = CassaCorrente.TotaleComplessivo;
                    }
                    else
                    {
                        // The old rounded amount is taken before the quantity changes, so the bill
                        // total can swap it for the new one. Example: unit 95, quantity 2 gives
                        // 190; adding 1 makes quantity 3 and 285, so the total rises by 95.
                        decimal imponibilervecchio = Libreria.FunzioniNumeriche.Arrotonda((Libreria.FunzioniNumeriche.ToDecimal(cassadettaglio.ValoreUnitario) * Libreria.FunzioniNumeriche.ToDecimal(cassadettaglio.Quantita)), 2);
                        cassadettaglio.Quantita = Libreria.FunzioniNumeriche.AggiungiValore(cassadettaglio.Quantita, (decimal?)addebito.Quantita);
                        decimal imponibilenuovo = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(cassadettaglio.ValoreUnitario) * Libreria.FunzioniNumeriche.ToDecimal(cassadettaglio.Quantita), 2);
                        cassadettaglio.Valore = imponibilenuovo;
                        // This branch updates the passed cassa. The per-person and itemised
                        // branches update CassaCorrente instead.
                        cassa.TotaleComplessivo = cassa.TotaleComplessivo - imponibilervecchio + imponibilenuovo;
                        cassa.TotaleDocumento = cassa.TotaleComplessivo;

                    }
                }
                else
                {
                    // Itemised mode: every charge gets bridator own line with date and room, and counts
                    // as one guest when it is a board charge.
                    Cassadettaglio cassadettaglio = new Cassadettaglio();
                    cassadettaglio.DataErogazione = addebito.DataErogazione;
                    cassadettaglio.Camera = addebito.Camera;
                    cassadettaglio.TipoServizio = addebito.Servizio.htlTipoServizio;
                    cassadettaglio.Descrizione = addebito.Servizio.Descrizione;
                    if (Libreria.InfoGlobali.LicenzaUso == "84") cassadettaglio.Descrizione = addebito.Reparto.Descrizione.Substring(0, 3) + "-" + cassadettaglio.Descrizione;
                    cassadettaglio.IdServizi = addebito.IdServizi;
                    cassadettaglio.IdReparto = addebito.IdReparto;
                    cassadettaglio.Quantita = addebito.Quantita;
                    cassadettaglio.ValoreUnitario = valoreunitarionettonetto;
                    if (addebito.swOmaggio.GetValueOrDefault()) { cassadettaglio.ImportoOmaggio = addebito.Valore; cassadettaglio.ValoreUnitario = 0; }
                    cassadettaglio.Valore = addebito.TotaleStampa;
                    cassadettaglio.CodiceIva = VarieHotel.CodiceIvaServizio(addebito.Servizio.CodiceIva, addebito.Servizio.swCodiceIvaServiziAlberghieri, DatiGeneraliHotel.CodiceIvaServiziAlberghieri);
                    if (addebito.Servizio.htlTipoServizio == "A") cassadettaglio.NumeroOspiti = 1;
                    cassa.ListaDettaglio.Add(cassadettaglio);
                    CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo + addebito.TotaleStampa;
                    CassaCorrente.TotaleDocumento = CassaCorrente.TotaleComplessivo;
                }
            }
        }

        /// <summary>
        /// Returns the account number for a charge, given the booking's recipient, the charge type,
        /// its department and its service type. A fallback call can append a new rule to the
        /// recipient's ListaConti.
        /// </summary>
        private byte IndividuaConto(int idsoggiorno, int idextra, int idtassa, Conto.Model.Destinatari destinatario, string tipoaddebito, int idreparto, string tiposervizio)
        {
            // First throws when no recipient in ListaDestinatariConto has the same IdPrenotazioni.
            Conto.Model.Destinatari x = ListaDestinatariConto.First(d => d.IdPrenotazioni == destinatario.IdPrenotazioni);

            byte conto = 0;
            byte contodavicinanza = 0;
            int repartoconto = 0;
            conto = 0;
            contodavicinanza = 0;
            // The fallback department defaults to the stay department. It becomes the tax
            // department when the charge is in that department, and the extras department for any
            // service not of type "A"; that last rule overrides the tax case.
            repartoconto = idsoggiorno;
            if (idreparto == idtassa) repartoconto = idtassa;
            if (tiposervizio != "A") repartoconto = idextra;

            // For LicenzaUso "833", structure 2, and a first recipient with no rules, the account
            // is fixed: 1, or 2 when the charge is outside the stay department and the tax is not
            // billed per account. No rule is recorded in this case.
            if (Libreria.InfoGlobali.LicenzaUso == "833" && destinatario.IdStruttura == 2 && ListaDestinatariConto[0].ListaConti.Count() == 0)
            {
                conto = 1;
                if (idreparto != idsoggiorno && !destinatario.swTassaSoggiornoPerConto)
                {
                    conto = 2;
                }
            }
            else
            {
                foreach (var c in x.ListaConti)
                {

                    // Only rules whose Addebito equals the charge type are searched. An exact
                    // department match wins, ends both loops, and copies the rule's billing
                    // registry id when it has one.
                    if (tipoaddebito == c.Addebito)
                    {
                        foreach (Prenotazionicontireparti cr in c.ListaReparti)
                        {
                            if (idreparto == cr.IdReparto)
                            {
                                conto = c.Conto;
                                if (c.IdAnagraficaFatturazione != null) IdAnagraficaFatturazione = c.IdAnagraficaFatturazione;
                                break;
                            }
                            else
                            {
                                // A rule listing the fallback department is remembered as a nearby
                                // candidate. If several do, the last one scanned is kept.
                                if (cr.IdReparto == repartoconto) contodavicinanza = c.Conto;
                            }
                        }
                    }
                    if (conto != 0) break;
                }
            }
            #region crearicalcolasecontononcesiste
            if (conto == 0)
            {
                // The nearby candidate is used without recording a new rule.
                if (contodavicinanza != 0)
                {
                    conto = contodavicinanza;
                }
                else
                {
                    // A recipient with no rules gets account 1.
                    if (x.ListaConti.Count() == 0)
                        conto = 1;
                    else
                    {

                        // If a rule with the same charge type exists, its number is reused even
                        // though its departments did not match.
                        var ta = x.ListaConti.FirstOrDefault(z => z.Addebito == tipoaddebito);
                        if (ta != null)
                            conto = x.ListaConti.FirstOrDefault(z => z.Addebito == tipoaddebito).Conto;
                        else
                        {
                            // Otherwise the account is one past the highest existing number, e.g.
                            // rules 1 and 3 give 4. The byte cast makes 255 wrap to 0.
                            conto = x.ListaConti.OrderByDescending(o => o.Conto).First().Conto;
                            conto = (byte)(conto + 1);
                        }
                    }
                    // Every fallback path except the nearby one appends a new rule for this charge
                    // type, including the path that reused an existing rule's number.
                    Prenotazioniconti newc = new Prenotazioniconti();
                    newc.Addebito = tipoaddebito;
                    newc.Conto = conto;
                    newc.ListaReparti = new System.Collections.ObjectModel.ObservableCollection<Prenotazionicontireparti>();
                    // Account 1 is tied to both the stay and extras departments. Any other number
                    // is tied only to the fallback department.
                    if (conto == 1)
                    {
                        Prenotazionicontireparti cr = new Prenotazionicontireparti();
                        cr.IdReparto = idsoggiorno;
                        newc.ListaReparti.Add(cr);
                        cr = new Prenotazionicontireparti();
                        cr.IdReparto = idextra;
                        newc.ListaReparti.Add(cr);
                    }
                    else
                    {
                        Prenotazionicontireparti cr = new Prenotazionicontireparti();
                        cr.IdReparto = repartoconto;
                        newc.ListaReparti.Add(cr);
                    }
                    x.ListaConti.Add(newc);
                }
            }
            #endregion
            return conto;
        }
    }
}
