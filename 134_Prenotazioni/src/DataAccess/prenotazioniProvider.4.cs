/*
 * Writes a booking model tree onto Entity Framework entities in one LibreriaDBContext. The tree
 * holds stays, room types, rooms, resources, charges, discounts, meals, guests with their room
 * links, accounts and activities; items with Id 0 are inserted and the others are loaded by Id and
 * overwritten. For an existing booking the stored version is read first, and after the upserts
 * every stored child missing from the model is deleted, unless other rows still depend on it. The
 * first Salvadati call writes all of this; later saves on the same context handle deposit rows
 * (cassaacconti) and the used voucher, and then CreateVoucherURW may run. Rooms are mapped before
 * guests and activities because those items find their room entity through the IstanzaDatabase
 * reference stored on each room model, matched by CodiceHash.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria;
using Prenotazioni.Model;

namespace Prenotazioni.DataAccess
{

    public partial class PrenotazioniProvider
    {

        /// <summary>
        /// Saves a booking and bridator whole tree in one context, inserting when nuovo is true and
        /// otherwise updating the row with the same Id. Returns the result of the first Salvadati
        /// call only; the deposit, voucher and external voucher steps that follow do not change it.
        /// </summary>
        internal bool Aggiorna(Prenotazioni.Model.Prenotazioni itemdarec, bool nuovo)

        {
            // c is the stored version of the booking, read by Progressivo before the context
            // opens. It is the baseline for the removal pass and stays null for a new booking,
            // which skips that pass entirely.
            Prenotazioni.Model.Prenotazioni c = null;
            if (!nuovo)
                c = GetPrenotazione(itemdarec.Progressivo, true);

            // A single context tracks every insert, update and delete, so one Salvadati call
            // writes the whole tree. The context is disposed only after the deposit and voucher
            // saves below.
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.prenotazioni pren=null;
                if (!nuovo)
                {
                    // The entity row is looked up by the model's Id, while the baseline c above
                    // was looked up by Progressivo.
                    pren = DNROC.prenotazioni.FirstOrDefault(z => z.Id == itemdarec.Id);
                }
                else
                {
                    pren = new Libreria.Model.prenotazioni();
                    // Adding the new entity to the set right away makes it tracked as an insert.
                    // Children attached later through its navigation collections are inserted with
                    // it in the same save.
                    DNROC.prenotazioni.Add(pren);
                }

                // CopiaProprieta is called with the source first and the target second, both here
                // and at every other call in this method.
                Libreria.GestioneDB.CopiaProprieta(itemdarec, pren);


                // After the copy, zero foreign-key Ids are set to null, so the row stores no link
                // instead of a link to Id 0. IdCtrHotel = 0, for example, is saved as null.
                if (pren.IdCtrHotel == 0)
                    pren.IdCtrHotel = null;
                if (pren.IdMercato == 0)
                    pren.IdMercato = null;
                if (pren.IdCanale == 0)
                    pren.IdCanale = null;
                if (pren.IdPreparazioneCamera == 0)
                    pren.IdPreparazioneCamera = null;
                // The client link is cleared first, so a booking with no client, or a new client
                // with a blank RagionprineVane, ends up with no IdAnagrafica.
                pren.IdAnagrafica = null;
                if (itemdarec.AnagraficaCliente != null)
                {
                    // An existing client (Id not 0) is only linked by its Id and is not saved
                    // again here, unlike the guests' clients further down.
                    if (itemdarec.AnagraficaCliente.Id != 0)
                        pren.IdAnagrafica = itemdarec.AnagraficaCliente.Id;
                    else
                    {
                        if (!String.IsNullOrWhiteSpace(itemdarec.AnagraficaCliente.RagionprineVane))
                        {
                            // A new client is saved only when it has a RagionprineVane; the Id it
                            // gets is written back to the model so a later save sees it as
                            // existing.
                            var clie = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(itemdarec.AnagraficaCliente);
                            itemdarec.AnagraficaCliente.Id = clie.Id;
                            pren.IdAnagrafica = itemdarec.AnagraficaCliente.Id;
                        }
                    }
                }

                // For state "EA" the first stay must end up with a guest, so ListaDettaglio is
                // expected to have at least one entry here. If the stay has no guests, one is
                // added with Progressivo 1 and swPresente null. If it has guests, the first one's
                // swPresente is cleared.
                if (itemdarec.Stato == "EA")
                {
                    if (itemdarec.ListaDettaglio[0].ListaComponenti.Count() == 0)
                    {
                        Prenotazioni.Model.Prenotazionicomponenti comp = new Prenotazioni.Model.Prenotazionicomponenti { Progressivo = 1, swPresente = null };
                        // When the first stay already exists in the database, the added guest
                        // takes its values from the first stored guest row of that stay, if there
                        // is one.
                        if (!itemdarec.ListaDettaglio[0].Id.IsNullOrZero())
                        {
                            var c1 = DNROC.prenotazionicomponenti.FirstOrDefault(z => z.IdPrenotazioniDettaglio == itemdarec.ListaDettaglio[0].Id);
                            if (c1 != null)
                                Libreria.GestioneDB.CopiaProprieta(c1, comp);
                        }
                        itemdarec.ListaDettaglio[0].ListaComponenti.Add(comp);
                    }
                    else
                    {
                        if (itemdarec.ListaDettaglio[0].ListaComponenti[0].swPresente != null)
                            itemdarec.ListaDettaglio[0].ListaComponenti[0].swPresente = null;
                    }
                }
                // Each stay, and each child list inside it below, follows one pattern. Id 0
                // creates an entity and adds it to the parent's collection. Any other Id loads the
                // row with First, which throws InvalidOperationException if that Id is no longer
                // in the table.
                foreach (var itemd in itemdarec.ListaDettaglio)
                {
                    Libreria.Model.prenotazionidettaglio pd;
                    if (itemd.Id == 0)
                    {
                        pd = new Libreria.Model.prenotazionidettaglio();
                        // A new stay is attached through pren's collection, so for a new booking
                        // both are inserted by the same save.
                        pren.prenotazionidettaglio.Add(pd);
                    }
                    else
                        pd = DNROC.prenotazionidettaglio.First(x => x.Id == itemd.Id);
                    // A zero room-type Id is cleared on the model itself before the copy, so the
                    // entity receives null.
                    if (itemd.IdCtrHotelTipologie == 0)
                        itemd.IdCtrHotelTipologie = null;

                    // Only descriptions longer than 30 characters go through
                    // FunzioniStringhe.PadRight with width 30; shorter ones are copied as they
                    // are.
                    if (itemd.Descrizione.Length > 30)
                        itemd.Descrizione = Libreria.FunzioniStringhe.PadRight(itemd.Descrizione, 30);

                    Libreria.GestioneDB.CopiaProprieta(itemd, pd);

                    foreach (var itemt in itemd.ListaTipologie)
                    {
                        Libreria.Model.prenotazionitipologie pt;
                        if (itemt.Id == 0)
                        {
                            pt = new Libreria.Model.prenotazionitipologie();
                            pd.prenotazionitipologie.Add(pt);
                        }
                        else
                            pt = DNROC.prenotazionitipologie.First(x => x.Id == itemt.Id);

                        Libreria.GestioneDB.CopiaProprieta(itemt, pt);
                    }

                    // The entity for each room is kept in itemr.IstanzaDatabase. Guests' arrival
                    // and change links and the activities find it there by CodiceHash, which also
                    // works for rooms inserted in this same save that have no Id yet.
                    foreach (var itemr in itemd.ListaCamere)
                    {
                        Libreria.Model.prenotazionirisorse pr;
                        if (itemr.Id == 0)
                        {
                            pr = new Libreria.Model.prenotazionirisorse();
                            pr.IdPrenotazioniDettaglio = pd.Id;
                            pd.prenotazionirisorse.Add(pr);
                        }
                        else
                            pr = DNROC.prenotazionirisorse.First(x => x.Id == itemr.Id);
                        if (itemr.IdPreparazioneCamera == 0)
                            itemr.IdPreparazioneCamera = null;
                        Libreria.GestioneDB.CopiaProprieta(itemr, pr);
                        itemr.IstanzaDatabase = pr;
                    }


                    // Resources are stored in the same prenotazionirisorse table as rooms and also
                    // keep their entity in IstanzaDatabase. Only ListaCamere is searched when
                    // guests and activities are linked.
                    foreach (var itemr in itemd.ListaRisorse)
                    {
                        Libreria.Model.prenotazionirisorse pr;
                        if (itemr.Id == 0)
                        {
                            pr = new Libreria.Model.prenotazionirisorse();
                            pr.IdPrenotazioniDettaglio = pd.Id;
                            pd.prenotazionirisorse.Add(pr);
                        }
                        else
                            pr = DNROC.prenotazionirisorse.First(x => x.Id == itemr.Id);
                        Libreria.GestioneDB.CopiaProprieta(itemr, pr);
                        itemr.IstanzaDatabase = pr;
                    }

                    // Charges, discounts and meals use the same insert-or-load pattern with no
                    // extra handling.
                    foreach (var itema in itemd.ListaAddebiti)
                    {
                        Libreria.Model.prenotazioniaddebiti pa;
                        if (itema.Id == 0)
                        {
                            pa = new Libreria.Model.prenotazioniaddebiti();
                            pd.prenotazioniaddebiti.Add(pa);
                        }
                        else
                            pa = DNROC.prenotazioniaddebiti.First(x => x.Id == itema.Id);
                        Libreria.GestioneDB.CopiaProprieta(itema, pa);
                    }

                    foreach (var items in itemd.ListaSconti)
                    {
                        Libreria.Model.prenotazionisconti ps;
                        if (items.Id == 0)
                        {
                            ps = new Libreria.Model.prenotazionisconti();
                            pd.prenotazionisconti.Add(ps);
                        }
                        else
                            ps = DNROC.prenotazionisconti.First(x => x.Id == items.Id);
                        Libreria.GestioneDB.CopiaProprieta(items, ps);
                    }

                    foreach (var itemp in itemd.ListaPasti)
                    {
                        Libreria.Model.prenotazionipasti pp;
                        if (itemp.Id == 0)
                        {
                            pp = new Libreria.Model.prenotazionipasti();
                            pd.prenotazionipasti.Add(pp);
                        }
                        else
                            pp = DNROC.prenotazionipasti.First(x => x.Id == itemp.Id);
                        Libreria.GestioneDB.CopiaProprieta(itemp, pp);
                    }

                    foreach (var itemc in itemd.ListaComponenti)
                    {
                        // A guest row is written only when the state is "EA", swPresente is set,
                        // the guest has a client with a non-blank RagionprineVane, or
                        // swpresenzadocumento is true. Guests that meet none of these are not
                        // written at all.
                        if (itemdarec.Stato == "EA" || itemc.swPresente != null || (itemc.Anagrafica != null && !string.IsNullOrEmpty(itemc.Anagrafica.RagionprineVane.Trim())) || itemc.swpresenzadocumento)
                        {
                            Libreria.Model.prenotazionicomponenti pc;
                            if (itemc.Id == 0)
                            {
                                pc = new Libreria.Model.prenotazionicomponenti();
                                pd.prenotazionicomponenti.Add(pc);
                            }
                            else
                                pc = DNROC.prenotazionicomponenti.First(x => x.Id == itemc.Id);

                            Libreria.GestioneDB.CopiaProprieta(itemc, pc);

                            // The guest's client is passed to PutAnagrafica whenever it has a
                            // non-empty RagionprineVane, even if it already has an Id. The
                            // returned Id is set after the copy, so it replaces whatever
                            // IdAnagrafica the copy left.
                            if (itemc.Anagrafica != null && !string.IsNullOrEmpty(itemc.Anagrafica.RagionprineVane))
                            {
                                var clie = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(itemc.Anagrafica);
                                pc.IdAnagrafica = clie.Id;
                            }

                            // The arrival room is the room in this stay's ListaCamere whose
                            // CodiceHash matches the arrival's Risorsa. First throws if no room
                            // matches. The link is set through the navigation property, so it also
                            // works for a room inserted in this save.
                            if (itemc.IstanzaCameraArrivo!=null)
                            {
                                var cam = itemd.ListaCamere.First(x => x.CodiceHash == itemc.IstanzaCameraArrivo.Risorsa.CodiceHash).IstanzaDatabase;
                                Libreria.Model.prenotazionicomponentirisorse pcr;
                                if (itemc.IstanzaCameraArrivo.Id == 0)
                                    pcr = new Libreria.Model.prenotazionicomponentirisorse();
                                else
                                    pcr = DNROC.prenotazionicomponentirisorse.First(x => x.Id == itemc.IstanzaCameraArrivo.Id);
                                pcr.prenotazionirisorse = cam;
                                // A new link row is attached to the guest; an existing one is
                                // tracked and only gets its room reassigned.
                                if (itemc.IstanzaCameraArrivo.Id == 0)
                                    pc.prenotazionicomponentirisorse.Add(pcr);
                                // Room changes are handled only when the guest has an arrival
                                // room. Each change gets its own link row, resolved the same way
                                // by CodiceHash.
                                foreach (var itemcr in itemc.ListaCambi)
                                {
                                    cam = itemd.ListaCamere.First(x => x.CodiceHash == itemcr.Risorsa.CodiceHash).IstanzaDatabase;
                                    if (itemcr.Id == 0)
                                        pcr = new Libreria.Model.prenotazionicomponentirisorse();
                                    else
                                        pcr = DNROC.prenotazionicomponentirisorse.First(x => x.Id == itemcr.Id);

                                    pcr.prenotazionirisorse = cam;
                                    if (itemcr.Id == 0)
                                        pc.prenotazionicomponentirisorse.Add(pcr);
                                }
                            }

                            if (itemc.Id == 0)
                                pd.prenotazionicomponenti.Add(pc);
                        }
                    }

                    // Accounts rebuild their department rows every time. For an existing account,
                    // all of its prenotazionicontireparti rows are loaded with Include and
                    // removed, and the rows from ListaReparti are then added fresh. The department
                    // list is therefore replaced as a whole.
                    foreach (var itemc in itemd.ListaConti)
                    {
                        Libreria.Model.prenotazioniconti pc;
                        if (itemc.Id == 0)
                            pc = new Libreria.Model.prenotazioniconti();
                        else
                        {
                            pc = DNROC.prenotazioniconti.Include("prenotazionicontireparti")
                                .First(x => x.Id == itemc.Id);
                            foreach (var r in pc.prenotazionicontireparti)
                                DNROC.prenotazionicontireparti.Remove(r);
                        }
                        Libreria.GestioneDB.CopiaProprieta(itemc, pc);
                        foreach (var r in itemc.ListaReparti)
                        {
                            var re = new Libreria.Model.prenotazionicontireparti();
                            re.IdReparto = r.IdReparto;
                            pc.prenotazionicontireparti.Add(re);
                        }

                        // A new account is added to the stay only after its department rows are
                        // attached, so the whole group is inserted together.
                        if (itemc.Id == 0)
                            pd.prenotazioniconti.Add(pc);
                    }
                }

                // Activities belong to the booking, not to a stay. An activity's room is found by
                // matching CodiceHashPrenotazioniRisorse against the rooms of every stay. If
                // several rooms match, the last one wins; if none match, pa.prenotazionirisorse is
                // not set here.
                foreach (var itematt in itemdarec.ListaAttivita)
                {
                    Libreria.Model.prenotazioniattivita pa;
                    if (itematt.Id == 0)
                        pa = new Libreria.Model.prenotazioniattivita();
                    else
                        pa = DNROC.prenotazioniattivita.First(x => x.Id == itematt.Id);

                    Libreria.GestioneDB.CopiaProprieta(itematt, pa);
                    if (itematt.CodiceHashPrenotazioniRisorse != null)
                    {
                        foreach (var dett in itemdarec.ListaDettaglio)
                        {
                            foreach (var pren1 in dett.ListaCamere)
                            {
                                if (pren1.CodiceHash == itematt.CodiceHashPrenotazioniRisorse)
                                    pa.prenotazionirisorse = pren1.IstanzaDatabase;
                            }
                        }
                    }
                    if (itematt.Id == 0)
                        pren.prenotazioniattivita.Add(pa);
                }
                // Removal pass, only for existing bookings: every child of the stored version
                // whose Id is no longer in the new model is deleted. When a whole stay was
                // dropped, d1 is null, so all of bridator children count as dropped.
                if (c != null)
                {
                    foreach (var precd in c.ListaDettaglio)
                    {
                        // Stays are matched by Id. A stay the model no longer has gives d1 null,
                        // and so does a stay that now has Id 0.
                        var d1 = itemdarec.ListaDettaglio.FirstOrDefault(x => x.Id == precd.Id);
                        foreach (var precc in precd.ListaComponenti)
                        {
                            // prenc is null when the guest was removed from the stay, or when the
                            // whole stay was dropped.
                            var prenc = d1?.ListaComponenti.FirstOrDefault(x => x.Id == precc.Id);

                            if (precc.IstanzaCameraArrivo != null)
                            {
                                // The stored arrival link is removed when the guest was dropped,
                                // lost bridator arrival room, or now points at a different arrival row.
                                if (prenc == null || (prenc.IstanzaCameraArrivo == null || prenc.IstanzaCameraArrivo.Id != precc.IstanzaCameraArrivo.Id))
                                {
                                    Libreria.Model.prenotazionicomponentirisorse prencr =
                                        DNROC.prenotazionicomponentirisorse.FirstOrDefault(
                                            z => z.Id == precc.IstanzaCameraArrivo.Id);
                                    if (prencr != null)
                                        DNROC.prenotazionicomponentirisorse.Remove(prencr);
                                }
                            }

                            // Stored room-change links are deleted when the guest is gone or when
                            // the change's Id is missing from the new ListaCambi. The row is
                            // loaded with First, so it must still exist.
                            foreach (var preccr in precc.ListaCambi)
                            {
                                if (prenc == null || prenc.ListaCambi.FirstOrDefault(x => x.Id == preccr.Id) == null)
                                {
                                    var der =
                                        DNROC.prenotazionicomponentirisorse.First(x => x.Id == preccr.Id);
                                    DNROC.prenotazionicomponentirisorse.Remove(der);
                                }
                            }

                            // A dropped guest is deleted only when no row in
                            // puntiaddebitopresenze, gestionepuntiaddebito or carteaddebito
                            // references it. If any of them does, the guest row stays in the
                            // database even though the model no longer lists it.
                            if (prenc == null)
                            {
                                var pco = DNROC.puntiaddebitopresenze.FirstOrDefault(x => x.IdComponente == precc.Id);
                                if (pco == null)
                                {
                                    var pcod = DNROC.gestionepuntiaddebito.FirstOrDefault(x => x.IdPrenotazioniComponenti == precc.Id);
                                    if (pcod == null)
                                    {
                                        var cart = DNROC.carteaddebito.FirstOrDefault(x => x.IdComponente == precc.Id);
                                        if (cart == null)
                                        {
                                            var _prenc = DNROC.prenotazionicomponenti.First(x => x.Id == precc.Id);

                                            // The guest is deleted only when it still belongs to
                                            // this stay, so a guest that was moved to another stay
                                            // in this save is not removed. Bridator document row, if
                                            // any, goes with it.
                                            if (_prenc.IdPrenotazioniDettaglio == precd.Id)
                                            {
                                                var pdoc = DNROC.prenotazionidocumenti.FirstOrDefault(x => x.IdPrenotazioniComponenti == precc.Id);
                                                if (pdoc != null)
                                                    DNROC.prenotazionidocumenti.Remove(pdoc);

                                                DNROC.prenotazionicomponenti.Remove(_prenc);
                                            }
                                        }
                                    }
                                }
                            }
                        }

                        // For a dropped account, its department rows are removed before the
                        // account itself, in the same save.
                        foreach (var precc in precd.ListaConti)
                        {
                            var prenc = d1?.ListaConti.FirstOrDefault(x => x.Id == precc.Id);
                            if (prenc == null)
                            {
                                var _prenc = DNROC.prenotazioniconti.Include("prenotazionicontireparti")
                                .First(x => x.Id == precc.Id);

                                foreach (var r in _prenc.prenotazionicontireparti)
                                    DNROC.prenotazionicontireparti.Remove(r);

                                DNROC.prenotazioniconti.Remove(_prenc);
                            }
                        }

                        // Dropped room types are deleted directly by Id.
                        foreach (var prect in precd.ListaTipologie)
                        {
                            var prent = d1?.ListaTipologie.FirstOrDefault(x => x.Id == prect.Id);
                            if (prent == null)
                            {
                                var _prent = DNROC.prenotazionitipologie.First(x => x.Id == prect.Id);

                                DNROC.prenotazionitipologie.Remove(_prent);
                            }
                        }

                        foreach (var precr in precd.ListaCamere)
                        {
                            var prenr = d1?.ListaCamere.FirstOrDefault(x => x.Id == precr.Id);
                            if (prenr == null)
                            {
                                // The room's Id is used to find the floor report and housekeeping
                                // rows that point at it.
                                var pr = DNROC.prenotazionirisorse.First(x=>x.Id==precr.Id);
                                // Before a dropped room is deleted, bridator floor report rows and bridator
                                // housekeeping records with their detail and quantity rows are
                                // removed, children first.
                                var rapop = DNROC.rapportopiani.Where(z => z.IdPrenotazioneRisorse == pr.Id).ToList();
                                foreach (var p in rapop)
                                    DNROC.rapportopiani.Remove(p);
                                var houkee = DNROC.housekeeping.Where(z => z.IdPrenotazioniRisorse == pr.Id).ToList();
                                foreach (var hk in houkee)
                                {
                                    var houkeed = DNROC.housekeepingdettaglio.Where(z => z.IdHousekeeping == hk.Id).ToList();
                                    foreach (var hkd in houkeed)
                                    {
                                        var houkeeddq = DNROC.housekeepingdettaglioquantita.Where(z => z.IdHousekeepingdettaglio == hkd.Id).ToList();
                                        foreach (var hkdq in hkd.housekeepingdettaglioquantita)
                                            DNROC.housekeepingdettaglioquantita.Remove(hkdq);
                                        DNROC.housekeepingdettaglio.Remove(hkd);
                                    }
                                    DNROC.housekeeping.Remove(hk);
                                }
                                DNROC.prenotazionirisorse.Remove(pr);
                            }
                        }
                        // Dropped resources are deleted directly. No floor report or housekeeping
                        // rows are looked up for them, unlike rooms.
                        foreach (var precr in precd.ListaRisorse)
                        {
                            var prenr = d1?.ListaRisorse.FirstOrDefault(x => x.Id == precr.Id);
                            if (prenr == null)
                            {
                                var pr = DNROC.prenotazionirisorse.First(x => x.Id == precr.Id);
                                DNROC.prenotazionirisorse.Remove(pr);
                            }
                        }

                        foreach (var preca in precd.ListaAddebiti)
                        {
                            var prena = d1?.ListaAddebiti.FirstOrDefault(x => x.Id == preca.Id);
                            if (prena == null)
                            {
                                // Each booking charge is loaded together with bridator posted charges.
                                // Posted charges not yet in a till (IdCassa null) are deleted. If
                                // any of them is already in a till, the charge itself is kept.
                                var _prent = (from pad in DNROC.prenotazioniaddebiti
                                              select
                                                  new {prenotazioniaddebiti = pad, addebiti = DNROC.addebiti.Where(z => z.IdPrenotazioniAddebiti == pad.Id).ToList()})
                                              .First(z => z.prenotazioniaddebiti.Id == preca.Id);
                                // res becomes true as soon as one posted charge has an IdCassa.
                                // Example: a charge with three posted charges, one of them with
                                // IdCassa 5, has the other two deleted and keeps the charge row.
                                bool res = false;
                                foreach (var a in _prent.addebiti)
                                {
                                    if (a.IdCassa == null)
                                        DNROC.addebiti.Remove(a);
                                    else
                                        res = true;
                                }
                                if (!res)
                                    DNROC.prenotazioniaddebiti.Remove(_prent.prenotazioniaddebiti);
                            }
                        }

                        // Dropped discounts and meals are deleted by Id without any dependency
                        // check.
                        foreach (var precs in precd.ListaSconti)
                        {
                            var prens = d1?.ListaSconti.FirstOrDefault(x => x.Id == precs.Id);
                            if (prens == null)
                            {
                                var _pren = DNROC.prenotazionisconti.First(x => x.Id == precs.Id);
                                DNROC.prenotazionisconti.Remove(_pren);
                            }
                        }

                        foreach (var precp in precd.ListaPasti)
                        {
                            var prenp = d1?.ListaPasti.FirstOrDefault(x => x.Id == precp.Id);
                            if (prenp == null)
                            {
                                var _pren = DNROC.prenotazionipasti.First(x => x.Id == precp.Id);
                                DNROC.prenotazionipasti.Remove(_pren);
                            }
                        }

                        // A dropped stay is removed only after bridator children in this pass. Children
                        // not handled here, such as kept guests or charges already in a till, can
                        // still reference it.
                        if (d1 == null)
                        {
                            var _dett = DNROC.prenotazionidettaglio.First(x => x.Id == precd.Id);
                            DNROC.prenotazionidettaglio.Remove(_dett);
                        }
                    }

                    // Activities are compared against the whole booking's ListaAttivita, and
                    // stored ones no longer listed there are deleted.
                    foreach (var precatt in c.ListaAttivita)
                    {
                        var precat = itemdarec.ListaAttivita.FirstOrDefault(x => x.Id == precatt.Id);
                        if (precat == null)
                        {
                            var _precat = DNROC.prenotazioniattivita.First(x => x.Id == precatt.Id);
                            DNROC.prenotazioniattivita.Remove(_precat);
                        }
                    }
                }
                // All upserts and removals are written in one save. Bridator result is what the method
                // returns.
                bool result = Libreria.GestioneDB.Salvadati(DNROC);
                // The booking Id is written back after the save because a new pren gets its Id
                // only then. The deposit rows and the voucher step below use itemdarec.Id.
                itemdarec.Id = pren.Id;


                // The inner join with cassa means only deposits whose IdCassa matches a cassa row
                // are considered for removal.
                var datacssaacconti =
                    (from a in DNROC.cassaacconti
                     join ca in DNROC.cassa on a.IdCassa equals ca.Id
                     where a.IdPrenotazione == pren.Id
                     select new { cassaacconti = a, cassa = ca });
                List<int> daacconti = new List<int>();

                // For each deposit of this booking, the query counts the cassadettaglio rows that
                // reference it.
                var acontidacanecellare = datacssaacconti.Select(z => new
                {cassacconti = z.cassaacconti, CassadettaglioCount = DNROC.cassadettaglio.Where(x => x.IdCassaAcconti == z.cassaacconti.Id).Count()}).ToList();

                // A deposit is queued for removal only when no cassadettaglio row references it
                // and its Id is not in ListaAcconti. Example: stored deposits 10 (2 detail rows)
                // and 11 (0 detail rows), with neither in the model: only 11 is removed.
                foreach (var itemac in acontidacanecellare)
                {
                    if (itemac.CassadettaglioCount == 0 && itemdarec.ListaAcconti.FirstOrDefault(x => x.Id == itemac.cassacconti.Id) == null)
                        daacconti.Add(itemac.cassacconti.Id);
                }
                // The Ids are collected first and then each row is removed, so nothing is deleted
                // while the query above is being read.
                for (int i = 0; i < daacconti.Count; i++)
                {
                    int idcassa = daacconti[i];
                    DNROC.cassaacconti.Remove(DNROC.cassaacconti.First(z => z.Id == idcassa));
                }
                // The removals are saved before the remaining deposits are written. The result of
                // this call is not used.
                Libreria.GestioneDB.Salvadati(DNROC);
                // Deposits with TipoDocumento "NC" are skipped here. Every other deposit is loaded
                // by Id, or created when none is found, and has its booking, till, amount and
                // agency flag overwritten from the model.
                foreach (var acconto in itemdarec.ListaAcconti.Where(x => x.TipoDocumento != "NC"))
                {
                    Libreria.Model.cassaacconti cassaacconti = DNROC.cassaacconti.FirstOrDefault(x => x.Id == acconto.Id);
                    if (cassaacconti == null)
                        cassaacconti = new Libreria.Model.cassaacconti();
                    cassaacconti.IdPrenotazione = itemdarec.Id;
                    cassaacconti.IdCassa = acconto.IdCassa;
                    cassaacconti.Importo = acconto.Importo;
                    cassaacconti.swAccontoAgenzia = acconto.swAccontoAgenzia;
                    cassaacconti.IdPrenotazioneDettaglio = null;
                    // The deposit is linked to the stay whose CodiceHash equals
                    // CodiceHashDettaglio, using that stay model's Id. A hash of 0, or a hash with
                    // no matching stay, leaves the link null.
                    if (acconto.CodiceHashDettaglio != 0 && itemdarec.ListaDettaglio.FirstOrDefault(x => x.CodiceHash == acconto.CodiceHashDettaglio) != null)
                        cassaacconti.IdPrenotazioneDettaglio = itemdarec.ListaDettaglio.First(x => x.CodiceHash == acconto.CodiceHashDettaglio).Id;
                    if (acconto.Id == 0)
                        DNROC.cassaacconti.Add(cassaacconti);
                }

                // Writes the deposit inserts and updates; the method's result does not depend on
                // this save.
                Libreria.GestioneDB.Salvadati(DNROC);

                // When a voucher was used, the booking row with that Id gets this booking's
                // Progressivo in UtilizzoVoucherCancellazione and is saved on its own. If no such
                // row exists, nothing is done.
                if (itemdarec.IdVoucherUtilizzato != null)
                {
                    var pval = DNROC.prenotazioni.FirstOrDefault(x => x.Id == itemdarec.IdVoucherUtilizzato);
                    if (pval != null)
                    {
                        pval.UtilizzoVoucherCancellazione = itemdarec.Progressivo;
                        Libreria.GestioneDB.Salvadati(DNROC);
                    }
                }
                // The external voucher is created only when the hotel settings have an IdURW. It
                // runs after all saves so that itemdarec already carries bridator Ids.
                if (!String.IsNullOrEmpty(LibreriaHotel.VarieHotel.GetObviTix().IdURW))
                    CreateVoucherURW(itemdarec);
                return result;
            }
        }
    }
}
