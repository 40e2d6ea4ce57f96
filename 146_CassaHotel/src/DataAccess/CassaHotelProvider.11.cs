/*
 * Reads cash-desk data from LibreriaDBContext and turns database rows into the CassaHotel model.
 * Each method opens its own context, disposes it before returning, and does its work inside it.
 * CaricaDatiCassaJalvelor builds a Cassa from the document's detail rows, deposits, payments, open
 * items and VAT lines. It also merges reservation charges into grouped detail lines. It resolves
 * payment types, customers/suppliers and VAT codes against the class's listatipiincasso,
 * listaclifor and listacodiciiva collections, so those must hold every referenced entry before it
 * is called. The other methods are small lookups: a company's IBAN, and a reservation's Id or
 * description.
 */
using Controlli.FunzioniModello;
using CassaHotel.Model;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using GestioneAnagrafica.DataAccess;
using System.Runtime.CompilerServices;
using System.Windows;
using Libreria;
using System.Security.Cryptography;
using System.Windows.Media.Media3D;
using static Libreria.GestioneDB;
using static Libreria.FunzioniNumeriche;
using System.Collections.Generic;
using System.Linq;
using System;
using Libreria.RegoleBusiness;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider {

        #region Cassa Public

        /// <summary>
        /// Returns the IBAN of the company's flagged default account, or of the account with the
        /// lowest Id when none is flagged. Returns an empty string when the company or its accounts
        /// are not found.
        /// </summary>
        internal string LeggiIBAN(short? idAzienda)
        {
            string iban = string.Empty;
            using (var Db0 = new LibreriaDBContext())
            {
                // Projects only Id, IBAN and the default flag of the company's registry accounts,
                // so the query loads no other account columns.
                var queryIban = Db0.aziende
                    .Where(Tazi => Tazi.Id == idAzienda)
                    .Select(Tazi => new
                    {
                        ContiCorrenti = Tazi.anagrafica.conticorrenti
                            .Select(Tconto => new
                            {
                                Id = Tconto.Id,
                                IBAN = Tconto.Iban,
                                swPredefinito= Tconto.swPredefinito
                            })
                    })
                    .FirstOrDefault();
                if(queryIban!=null)
                {
                   // A null swPredefinito counts as false, so only accounts explicitly flagged
                   // true are taken as default.
                   var conto = queryIban.ContiCorrenti.FirstOrDefault(x => x.swPredefinito.GetValueOrDefault());
                   // Fallback keeps the result stable: with accounts 7 and 3 and no default,
                   // account 3's IBAN is returned.
                   if(conto==null) conto=queryIban.ContiCorrenti.OrderBy(o => o.Id).FirstOrDefault();
                   if(conto!=null) iban = conto.IBAN;

                }
                return iban;
            }
        }

        /// <summary>
        /// Loads one cash document and all its related rows into a new Cassa. Detail lines come
        /// from zero-valued rows plus charges grouped by service, department, unit value and
        /// voucher.
        /// </summary>
        internal Cassa CaricaDatiCassaJalvelor(int idcassa)     {
            // Always 1; in the deferred branch each charge adds this to the grouped line's
            // Quantita.
            int righeDettaglio = 1;
            Cassa cassaok = new Cassa();
            using (var Db0 = new LibreriaDBContext())
            {
                // First() throws when no document has this id, so callers must pass an existing
                // one.
                Libreria.Model.cassa cassa = Db0.cassa.Where(Tcassa => Tcassa.Id == idcassa).First();
                CopiaProprieta(cassa, cassaok);
                // With a registered holder, the heading and holder come from that registry entry;
                // otherwise the heading falls back to the guest of the first deposit, if any.
                if (cassa.IdAnagraficaIntestatario.HasValue)
                {
                    cassaok.Intestazione = cassa.anagrafica.RagionprineVane;
                    cassaok.Intestatario = GestioneAnagraficaProvider.GetAnagrafica(cassa.anagrafica.Id);
                }
                else
                {
                    if(cassa.cassaacconti.FirstOrDefault()!=null) 
                    if (cassa.cassaacconti.First().IdPrenotazioniComponenti.HasValue)
                    {
                        var prcomponenti = cassa.cassaacconti.First().prenotazionicomponenti;
                        var destinatario=new Destinatari()
                        {
                            Id = prcomponenti.Id,
                            Descrizione = prcomponenti.anagrafica.RagionprineVane
                            };
                        cassaok.Destinatario = destinatario;
                        cassaok.Intestazione = destinatario.Descrizione;

                        // A guest who is not marked present locks the document against editing and
                        // deletion.
                        if (!cassa.cassaacconti.First().prenotazionicomponenti.swPresente.GetValueOrDefault())
                        {
                            cassaok.swModificabile = false;
                            cassaok.swCancellabile = false;
                        }

                    }

                }
                // A first deposit that already has detail rows also locks the document, whatever
                // was set above.
                if (cassa.cassaacconti.FirstOrDefault() != null)
                {
                    if (cassa.cassaacconti.First().cassadettaglio.FirstOrDefault() != null) 
                    {
                        cassaok.swModificabile = false;
                        cassaok.swCancellabile = false;
                    
                    }
                    }
                // TotaleComplessivo starts equal to the document total as copied from the row.
                cassaok.TotaleComplessivo=cassaok.TotaleDocumento;
                if (cassa.swDifferito.GetValueOrDefault()) cassaok.Addebito = "A";

                // Running counter shared by the copied rows and the grouped charge lines below, so
                // new lines are numbered after the existing ones.
                short ordine = 0;
                // Only rows of normal or "R" type with zero or null Valore are copied as-is, in Id
                // order. Charges later add their own grouped lines to the same list.
                foreach (var itemdet in cassa.cassadettaglio
                    .Where(x=>(String.IsNullOrEmpty(x.Tipo)||x.Tipo=="R") && x.Valore.GetValueOrDefault()==0)
                    .OrderBy(o=>o.Id))
                {
                    Cassadettaglio cassadettaok = new Cassadettaglio();
                    CopiaProprieta(itemdet, cassadettaok);
                    ordine = (short)(ordine + 1);
                    // A stored Ordine is kept; the counter is used only when the row has none, yet
                    // it still advances for every row.
                    if (!cassadettaok.Ordine.HasValue) cassadettaok.Ordine = ordine;
                    if (itemdet.articoli != null) {
                        cassadettaok.Servizio = new Servizi();
                        CopiaProprieta(itemdet.articoli, cassadettaok.Servizio);
                    }
                    if (itemdet.reparti != null)
                    {
                        cassadettaok.Reparto = new Reparti();
                        CopiaProprieta(itemdet.reparti, cassadettaok.Reparto);
                    }
                    cassaok.ListaDettaglio.Add(cassadettaok);
                }

                // Rows of type "A" are deposits applied to this document; each is also linked to
                // the deposit's own cash document and its VAT lines.
                foreach (var itemacc in cassa.cassadettaglio.Where(x=>x.Tipo=="A").OrderBy(o=>o.Id))
                {
                    Cassaacconti cassaacc = new Cassaacconti();
                    CopiaProprieta(itemacc, cassaacc);
                    // The deposit total accumulates each used amount, and each entry keeps bridator own
                    // amount as Utilizzo.
                    cassaok.Acconto = AggiungiValore(cassaok.Acconto, itemacc.Valore);
                    cassaacc.Utilizzo = ToDecimal(itemacc.Valore);
                    cassaok.ListaAcconti.Add(cassaacc);

                    cassaacc.CassaAcconto = new Cassa();
                    cassaacc.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();
                    // The entry's Id is replaced with the deposit record's Id, so it refers to the
                    // deposit rather than to the detail row it came from.
                    cassaacc.Id = (int)itemacc.IdCassaAcconti;
                    CopiaProprieta(itemacc.cassaacconti.cassa, cassaacc.CassaAcconto);
                    foreach (var itemiva in itemacc.cassaacconti.cassa.cassaiva)
                    {
                        Cassaiva cassaiva = new Cassaiva();
                        CopiaProprieta(itemiva, cassaiva);
                        cassaacc.CassaAcconto.ListaIva.Add(cassaiva);
                    }
                    cassaacc.Importo = (decimal)itemacc.Valore;
                 }
                foreach (var itemi in cassa.cassaincassi)
                {
                    Cassaincassi cassai = new Cassaincassi();
                    CopiaProprieta(itemi, cassai);
                    // Each payment, open item and VAT line is matched against the preloaded lists;
                    // First() throws when the referenced entry is missing there.
                    cassai.TipoIncasso = listatipiincasso.Where(x=>x.Id==itemi.IdTipoIncasso).First();
                    cassaok.ListaIncassi.Add(cassai);
                }

                foreach (var items in cassa.partite)
                {
                    Partite partite = new Partite();
                    CopiaProprieta(items, partite);
                    partite.Clifor = listaclifor.Where(x => x.Id == items.IdClifor).First();
                    cassaok.ListaSospesi.Add(partite);
                }

                foreach (var itemiva in cassa.cassaiva)
                {
                    Cassaiva cassaiva = new Cassaiva();
                    CopiaProprieta(itemiva, cassaiva);
                    cassaiva.Codiva = listacodiciiva.Where(x=>x.Codice== itemiva.CodiceIva).First();
                    cassaok.ListaIva.Add(cassaiva);
                }

                //ADDEBITI SU PRENOTAZIONI
                if (cassa.TipoCalcolo== "M") 
                {
                    // Used as the voucher when the document has no reservation, so all its charges
                    // group under the same key.
                    string bookref = "XXX";
                    if (cassa.prenotazioni != null) bookref = cassa.prenotazioni.Voucher;
                    // Charges are read from the document that owns each untyped detail row, for
                    // every such row.
                    foreach (var itemdet in cassa.cassadettaglio.Where(x=>string.IsNullOrEmpty(x.Tipo)))
                    {
                        foreach (var itemadd in itemdet.cassa.addebiti)
                        {
                            // Lines are merged when service, department, unit value and voucher
                            // all match. This can also match a copied detail row that has the same
                            // values.
                            Cassadettaglio cassadettaok = cassaok.ListaDettaglio
                                .Where(x => 
                                x.IdServizi == itemadd.IdServizi &&
                                x.IdReparto == itemadd.IdReparto &&
                                x.ValoreUnitario == itemadd.Valore &&
                                x.Voucher==bookref)
                                .FirstOrDefault();
                            if (cassadettaok == null)
                            {
                                cassadettaok = new Cassadettaglio();
                                cassadettaok.Voucher = bookref;
                                ordine++;
                                cassadettaok.Quantita = 0;
                                cassadettaok.Sconto = 0;
                                // Start and end begin as opposite extremes, so the first charge
                                // sets both dates; later charges widen the range.
                                cassadettaok.DataInizio = DateTime.MaxValue;
                                cassadettaok.DataFine = DateTime.MinValue;
                                if (!cassadettaok.Ordine.HasValue) cassadettaok.Ordine = ordine;
                                cassadettaok.IdServizi = itemadd.IdServizi;
                                cassadettaok.IdReparto = itemadd.IdReparto;
                                cassadettaok.Servizio = new Servizi();
                                CopiaProprieta(itemadd.articoli, cassadettaok.Servizio);
                                cassadettaok.Reparto = new Reparti();
                                CopiaProprieta(itemadd.reparti, cassadettaok.Reparto);
                                cassadettaok.ValoreUnitario = itemadd.Valore;
                                cassaok.ListaDettaglio.Add(cassadettaok);
                            }
                            // Two charges of 2 and 3 units at 10 give Quantita 5 and Valore 50,
                            // since Sconto stays 0 in this branch.
                            cassadettaok.Quantita = cassadettaok.Quantita + itemadd.Quantita;
                            if (itemadd.DataErogazione < cassadettaok.DataInizio) cassadettaok.DataInizio = itemadd.DataErogazione;
                            if (itemadd.DataErogazione > cassadettaok.DataFine) cassadettaok.DataFine = itemadd.DataErogazione;
                            cassadettaok.Valore = cassadettaok.Quantita * cassadettaok.ValoreUnitario - cassadettaok.Sconto;
                        }
                    }
                }
                else
                {
                    // In this branch only "R" rows are followed, through their deferred cash
                    // document, to its charges.
                    foreach (var itemdet in cassa.cassadettaglio.Where(x => x.Tipo == "R"))
                    {
                        foreach (var itemadd in itemdet.cassa_IdCassaDifferita.addebiti)
                        {
                            // The voucher is read per charge through bridator guest and reservation, so
                            // charges from different reservations stay on separate lines.
                            string bookref = itemadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Voucher;
                            Cassadettaglio cassadettaok = cassaok.ListaDettaglio
                                .Where(x =>
                                x.IdServizi == itemadd.IdServizi &&
                                x.IdReparto == itemadd.IdReparto &&
                                x.ValoreUnitario == itemadd.Valore &&
                                x.Voucher == bookref)
                                .FirstOrDefault();
                            if (cassadettaok == null)
                            {
                                cassadettaok = new Cassadettaglio();
                                cassadettaok.Voucher = bookref;
                                ordine++;
                                cassadettaok.Quantita = 0;
                                cassadettaok.Sconto = 0;
                                cassadettaok.DataInizio = DateTime.MaxValue;
                                cassadettaok.DataFine = DateTime.MinValue;
                                if (!cassadettaok.Ordine.HasValue) cassadettaok.Ordine = ordine;
                                cassadettaok.IdServizi = itemadd.IdServizi;
                                cassadettaok.IdReparto = itemadd.IdReparto;
                                cassadettaok.Servizio = new Servizi();
                                CopiaProprieta(itemadd.articoli, cassadettaok.Servizio);
                                cassadettaok.Reparto = new Reparti();
                                CopiaProprieta(itemadd.reparti, cassadettaok.Reparto);
                                cassadettaok.ValoreUnitario = itemadd.Valore;
                                cassaok.ListaDettaglio.Add(cassadettaok);
                            }
                            // Discounts from every merged charge add up on the line and are
                            // subtracted once from the total value.
                            cassadettaok.Sconto = cassadettaok.Sconto+itemadd.Sconto;
                            // Each charge adds one unit regardless of bridator own Quantita, so 4
                            // charges at 50 with a total discount of 20 give Quantita 4 and Valore
                            // 180.
                            cassadettaok.Quantita = cassadettaok.Quantita +righeDettaglio;
                            if (itemadd.DataErogazione < cassadettaok.DataInizio) cassadettaok.DataInizio = itemadd.DataErogazione;
                            if (itemadd.DataErogazione > cassadettaok.DataFine) cassadettaok.DataFine = itemadd.DataErogazione;
                            // Valore is recomputed after each charge, so the last merge leaves the
                            // full total for the line.
                            cassadettaok.Valore = cassadettaok.Quantita * cassadettaok.ValoreUnitario - cassadettaok.Sconto;
                        }
                    }
                    
                }
                
                return cassaok;
            }
        }

        /// <summary>
        /// Maps a reservation's progressive number to bridator Id; null when none matches.
        /// </summary>
        internal int? ImpostaPrenotazione(int progressivoPrenotazione)
        {
            int? idPrenotazione = null;
            using (var Db = new LibreriaDBContext())
            {
                // With more than one reservation using the same progressive number, only the first
                // match found is used.
                var prenot=Db.prenotazioni.FirstOrDefault(x => x.Progressivo == progressivoPrenotazione);
                if (prenot != null) idPrenotazione = prenot.Id;
                return idPrenotazione;
            }
        }

        /// <summary>
        /// Returns the reservation's description, or an empty string when no reservation has that
        /// Id.
        /// </summary>
        internal string LeggiNomePrenotazione(int? idPrenotazioni)
        {
            string nomePrenotazione = string.Empty ;
            using (var Db = new LibreriaDBContext())
            {
                var prenot = Db.prenotazioni.FirstOrDefault(x => x.Id == idPrenotazioni);
                if (prenot != null) nomePrenotazione = prenot.Descrizione;
                return nomePrenotazione;
            }
        }
        #endregion Cassa Public

    }
}
