/*
 * Copies a booking held in memory into the history tables and reads history back. It also answers
 * a few pricing and configuration lookups. AggiornaStoricoJson clones the booking graph and fills
 * an existing history header from the clone. It then writes each detail and its child rows, saving
 * wherever a generated history id is needed by later rows, and keeps two maps from live room and
 * guest ids to history ids so activities can be relinked at the end. GetStoricoPrenotazione
 * rebuilds part of that graph from a history header, and each remaining method opens its own
 * LibreriaDBContext, runs one query and maps or aggregates the result.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using System.Threading.Tasks;
using System.Windows;
using Libreria.Model;
using Prenotazioni.Model;
using Libreria;
using System.Data;
using GestioneAnagrafica.Model;
using Microsoft.EntityFrameworkCore;
using System.Security.Cryptography;
using Newtonsoft.Json;
using System.Text.Json.Serialization;
using Libreria.DataContext;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// dalla prenotazione in essere nel programma si aggiorna lo storico.
        /// </summary>
        /// <param name="idstoricoprenotazioni">record dello storico da aggiornare</param>
        /// <param name="itemdarec">prenotazione</param>
        public async Task AggiornaStoricoJson(int idstoricoprenotazioni, Prenotazioni.Model.Prenotazioni itemdarec)
        {
            // Work is done on a clone so that the Ids, zero foreign keys and guest presence flags
            // rewritten below change only the copy and not the booking the caller holds. Each
            // child list is rebuilt element by element with Clone, so the copy's lists are new
            // collections.
            Prenotazioni.Model.Prenotazioni itemdarecnew = itemdarec.Clone() as Prenotazioni.Model.Prenotazioni;
            itemdarecnew.ListaDettaglio = new ObservableCollection<Prenotazionidettaglio>();
            itemdarecnew.ListaAttivita = new ObservableCollection<Prenotazioniattivita>();
            // conversione listdettaglio
            foreach (Prenotazionidettaglio recorddett in itemdarec.ListaDettaglio)
	        {
                Prenotazionidettaglio pd = new Prenotazionidettaglio();
                pd = recorddett.Clone() as Prenotazionidettaglio;
                itemdarecnew.ListaDettaglio.Add(pd);
                pd.ListaTipologie = new ObservableCollection<Model.Prenotazionitipologie>();
                foreach (Prenotazioni.Model.Prenotazionitipologie record in recorddett.ListaTipologie) pd.ListaTipologie.Add(record.Clone() as Prenotazioni.Model.Prenotazionitipologie);
                pd.ListaCamere = new ObservableCollection<Model.Prenotazionirisorse>();
                foreach (Prenotazioni.Model.Prenotazionirisorse record in recorddett.ListaCamere) pd.ListaCamere.Add(record.Clone() as Prenotazioni.Model.Prenotazionirisorse);
                pd.ListaRisorse = new ObservableCollection<Model.Prenotazionirisorse>();
                foreach (Prenotazioni.Model.Prenotazionirisorse record in recorddett.ListaRisorse) pd.ListaRisorse.Add(record.Clone() as Prenotazioni.Model.Prenotazionirisorse);
                pd.ListaAddebiti = new ObservableCollection<Model.Prenotazioniaddebiti>();
                foreach (Prenotazioni.Model.Prenotazioniaddebiti record in recorddett.ListaAddebiti) pd.ListaAddebiti.Add(record.Clone() as Prenotazioni.Model.Prenotazioniaddebiti);
                pd.ListaSconti = new ObservableCollection<Model.Prenotazionisconti>();
                foreach (Prenotazioni.Model.Prenotazionisconti record in recorddett.ListaSconti) pd.ListaSconti.Add(record.Clone() as Prenotazioni.Model.Prenotazionisconti);
                pd.ListaPasti = new ObservableCollection<Model.Prenotazionipasti>();
                foreach (Prenotazioni.Model.Prenotazionipasti record in recorddett.ListaPasti) pd.ListaPasti.Add(record.Clone() as Prenotazioni.Model.Prenotazionipasti);
                pd.ListaComponenti = new ObservableCollection<Model.Prenotazionicomponenti>();
                // Guests are cloned one by one. Their room-change list is rebuilt only when an
                // arrival room is set, which is the only case in which the history writer below
                // reads ListaCambi.
                foreach (Prenotazioni.Model.Prenotazionicomponenti record in recorddett.ListaComponenti)
                {
                    Prenotazioni.Model.Prenotazionicomponenti pc = record.Clone() as Prenotazioni.Model.Prenotazionicomponenti;
                    pd.ListaComponenti.Add(pc);
                    if (record.IstanzaCameraArrivo != null)
                    {
                        pc.ListaCambi = new ObservableCollection<Prenotazionicomponentirisorse>();
                        foreach (Prenotazionicomponentirisorse itemcr in record.ListaCambi) pc.ListaCambi.Add(itemcr.Clone() as Prenotazionicomponentirisorse);
                    }
                }
                // Accounts carry their own department list, cloned one level deeper, so the
                // account's Id can later be replaced with the history id without touching the live
                // account.
                pd.ListaConti = new ObservableCollection<Prenotazioniconti>();
                foreach (Prenotazioni.Model.Prenotazioniconti record in recorddett.ListaConti)
                {
                    Prenotazioni.Model.Prenotazioniconti pc = record.Clone() as Prenotazioni.Model.Prenotazioniconti;
                    pd.ListaConti.Add(pc);
                    pc.ListaReparti = new ObservableCollection<Prenotazionicontireparti>();
                    foreach (Prenotazioni.Model.Prenotazionicontireparti itemcr in record.ListaReparti) pc.ListaReparti.Add(itemcr.Clone() as Prenotazioni.Model.Prenotazionicontireparti);
                }
            }
            // conversione listattivita
            foreach (Prenotazioni.Model.Prenotazioniattivita recordatt in itemdarec.ListaAttivita)
            {
                Prenotazioni.Model.Prenotazioniattivita pa = new Prenotazioni.Model.Prenotazioniattivita();
                pa = recordatt.Clone() as Prenotazioni.Model.Prenotazioniattivita;
                itemdarecnew.ListaAttivita.Add(pa);
            }
            // Both maps span the whole booking, not one detail. Keys are live ids of rooms from
            // ListaCamere and of saved guests, and values are the history ids generated for them.
            // Activities translate their references through these maps at the end.
            Dictionary<int, int> dlistaospiti = new Dictionary<int, int>();
            Dictionary<int, int> dlistacamere = new Dictionary<int, int>();
            // One context carries every write, so all rows added here are committed by the
            // Salvadati calls made on it. Those calls are not awaited.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The history header must already exist. p is used without a null check, and its
                // columns are overwritten rather than a new header being inserted.
                storicoprenotazioni p = await DNROC.storicoprenotazioni.FirstOrDefaultAsync(z => z.Id == idstoricoprenotazioni);
                // Id is set again after the copy, so the header keeps idstoricoprenotazioni
                // whatever value the copy left in it.
                GestioneDB.CopiaProprieta(itemdarecnew, p);
                p.Id = idstoricoprenotazioni;
                // A zero in these optional references means none. It is turned into null so the
                // stored foreign key is empty rather than pointing at id 0.
                if (p.IdCtrHotel == 0) p.IdCtrHotel = null;
                if (p.IdMercato == 0) p.IdMercato = null;
                if (p.IdCanale == 0) p.IdCanale = null;
                if (p.IdPreparazioneCamera == 0) p.IdPreparazioneCamera = null;
                // These fields are assigned explicitly. Note that the history end date is named
                // Datafine, unlike DataFine on the booking.
                p.Progressivo = itemdarecnew.Progressivo;
                p.DataInizio = itemdarecnew.DataInizio;
                p.Datafine = itemdarecnew.DataFine;
                p.DataPrenotazione = itemdarecnew.DataPrenotazione;
                // The customer link is reset first, so a booking with no customer, or with a
                // customer whose Id is 0, stores null.
                p.IdAnagrafica = null;
                if (itemdarecnew.AnagraficaCliente != null && itemdarecnew.AnagraficaCliente.Id != 0) p.IdAnagrafica = itemdarecnew.AnagraficaCliente.Id;
                // comunque sia alimento la lista ospiti così eventualmente si può fare il checkin/checkout
                if (itemdarecnew.Stato == "EA" && itemdarecnew.ListaDettaglio.Count() > 0)
                {
                    // In state EA the first detail must hold at least one guest with no presence
                    // flag. An empty list gets a placeholder with Progressivo 1; otherwise the
                    // first guest's swPresente is cleared. Because the guest filter below keeps
                    // every guest in state EA, these rows are always written.
                    if (itemdarecnew.ListaDettaglio[0].ListaComponenti.Count() == 0) itemdarecnew.ListaDettaglio[0].ListaComponenti.Add(new Prenotazionicomponenti{Progressivo = 1, swPresente = null });
                    else if (itemdarecnew.ListaDettaglio[0].ListaComponenti[0].swPresente != null) itemdarecnew.ListaDettaglio[0].ListaComponenti[0].swPresente = null;
                }
                // acconti
                foreach (Prenotazioniacconti itemacc in itemdarec.ListaAcconti)
                {
                    // Deposits are read from the caller's booking, not the clone, and only the
                    // listed fields are copied. They are only added here. They are committed by
                    // the first Salvadati in the detail loop, or by the final save when the
                    // booking has no details.
                    storicoprenotazioniacconti pacc = new storicoprenotazioniacconti();
                    pacc.IdStoricoPrenotazioni = idstoricoprenotazioni;
                    pacc.IdCassa = itemacc.IdCassa;
                    pacc.IdPrenotazioniDettaglio = itemacc.IdPrenotazioneDettaglio;
                    pacc.Importo = itemacc.Importo;
                    pacc.swAccontoAgenzia = itemacc.swAccontoAgenzia;
                    DNROC.storicoprenotazioniacconti.Add(pacc);
                }

                // Each history detail is saved at once so its generated Id can serve as the parent
                // key for all of its child rows. The cloned detail then takes that Id.
                foreach (Prenotazioni.Model.Prenotazionidettaglio itemd in itemdarecnew.ListaDettaglio)
                {
                    storicoprenotazionidettaglio pd = new storicoprenotazionidettaglio();
                    pd.IdStoricoPrenotazione = idstoricoprenotazioni;
                    DNROC.storicoprenotazionidettaglio.Add(pd);
                    // A zero rate-type reference is nulled on the clone before the copy, so the
                    // history row stores no link.
                    if (itemd.IdCtrHotelTipologie == 0) itemd.IdCtrHotelTipologie = null;
                    GestioneDB.CopiaProprieta(itemd, pd);
                    // Id is cleared after the copy so the database generates a new key instead of
                    // reusing the live detail's id. The same step recurs for every child row
                    // below.
                    pd.Id = 0;
                    GestioneDB.Salvadati(DNROC);
                    itemd.Id = pd.Id;
                    // Rate types, other resources, charges, discounts and meals are only added to
                    // the context. They are committed together by the save at the end of this
                    // detail.
                    foreach (Prenotazioni.Model.Prenotazionitipologie itemt in itemd.ListaTipologie)
                    {
                        storicoprenotazionitipologie pt = new storicoprenotazionitipologie();
                        // itemd.Id already equals pd.Id here, because of the assignment after the
                        // save above.
                        pt.IdPrenotazioniStoricoDettaglio = itemd.Id;
                        GestioneDB.CopiaProprieta(itemt, pt);
                        pt.Id = 0;
                        DNROC.storicoprenotazionitipologie.Add(pt);
                    }
                    foreach (Prenotazioni.Model.Prenotazionirisorse itemr in itemd.ListaCamere)
                    {
                        storicoprenotazionirisorse pr = new storicoprenotazionirisorse();
                        pr.IdPrenotazioniStoricoDettaglio = pd.Id;
                        // A zero preparation reference is nulled on the cloned room before
                        // copying, as on the header.
                        if (itemr.IdPreparazioneCamera == 0) itemr.IdPreparazioneCamera = null;
                        GestioneDB.CopiaProprieta(itemr, pr);
                        pr.Id = 0;
                        DNROC.storicoprenotazionirisorse.Add(pr);
                        GestioneDB.Salvadati(DNROC);
                        // Each room is saved on bridator own because bridator generated id must be known
                        // right away. The map goes from the live room id to the history room id,
                        // and activities use it later. The same live id twice in one booking makes
                        // Add throw.
                        dlistacamere.Add(itemr.Id, pr.Id);
                        // From here on the cloned room carries bridator history id. The arrival-room
                        // link below reads this Id, so rooms must be written before guests.
                        itemr.Id = pr.Id;
                    }
                    // Resources in ListaRisorse are neither saved one by one nor put in
                    // dlistacamere, so activities can be relinked only to rooms from ListaCamere.
                    foreach (Prenotazioni.Model.Prenotazionirisorse itemr in itemd.ListaRisorse)
                    {
                        storicoprenotazionirisorse pr = new storicoprenotazionirisorse();
                        pr.IdPrenotazioniStoricoDettaglio = pd.Id;
                        GestioneDB.CopiaProprieta(itemr, pr);
                        pr.Id = 0;
                        DNROC.storicoprenotazionirisorse.Add(pr);
                    }
                    foreach (Prenotazioni.Model.Prenotazioniaddebiti itema in itemd.ListaAddebiti)
                    {
                        storicoprenotazioniaddebiti pa = new storicoprenotazioniaddebiti();
                        pa.IdStoricoPrenotazioniDettaglio = pd.Id;
                        GestioneDB.CopiaProprieta(itema, pa);
                        pa.Id = 0;
                        DNROC.storicoprenotazioniaddebiti.Add(pa);
                    }
                    foreach (Prenotazioni.Model.Prenotazionisconti items in itemd.ListaSconti)
                    {
                        storicoprenotazionisconti ps = new storicoprenotazionisconti();
                        ps.IdPrenotazioniStoricoDettaglio = pd.Id;
                        GestioneDB.CopiaProprieta(items, ps);
                        ps.Id = 0;
                        DNROC.storicoprenotazionisconti.Add(ps);
                    }
                    foreach (Prenotazioni.Model.Prenotazionipasti itemp in itemd.ListaPasti)
                    {
                        storicoprenotazionipasti pp = new storicoprenotazionipasti();
                        GestioneDB.CopiaProprieta(itemp, pp);
                        // Here the parent id is set after the copy, so it replaces whatever the
                        // copy wrote to that column.
                        pp.IdStoricoPrenotazioniDettaglio = pd.Id;
                        pp.Id = 0;
                        DNROC.storicoprenotazionipasti.Add(pp);
                    }
                    foreach (Prenotazioni.Model.Prenotazionicomponenti itemc in itemd.ListaComponenti)
                    {
                        // A guest is saved when the booking is in state "EA", when presence is
                        // set, when a non-blank name exists, or when a document flag is on.
                        // Otherwise the empty placeholder row is dropped. RagionprineVane is
                        // trimmed without a null check, so a guest with an Anagrafica needs a
                        // non-null name.
                        if (itemdarecnew.Stato == "EA" || itemc.swPresente != null || itemc.Anagrafica != null && !string.IsNullOrEmpty(itemc.Anagrafica.RagionprineVane.Trim()) || itemc.swpresenzadocumento)
                        {
                            // Each kept guest is saved at once, because its history id is needed
                            // for the activity map and for the room-link rows written next.
                            // dlistaospiti spans all details, so a live guest id seen twice
                            // anywhere in the booking makes Add throw.
                            storicoprenotazionicomponenti pc = new storicoprenotazionicomponenti();
                            DNROC.storicoprenotazionicomponenti.Add(pc);
                            GestioneDB.CopiaProprieta(itemc, pc);
                            pc.IdStoricoPrenotazioniDettaglio = pd.Id;
                            pc.Id = 0;
                            GestioneDB.Salvadati(DNROC);
                            dlistaospiti.Add(itemc.Id, pc.Id);
                            itemc.Id = pc.Id;
                            if (itemc.IstanzaCameraArrivo != null)
                            {
                                // The arrival room is searched only among this detail's rooms, by
                                // resource id. For example, with an arrival resource of 12 and
                                // rooms on resources 10 and 12, the link gets the history id of
                                // the room on 12. If no room here has that resource, no arrival
                                // link and no change rows are written for the guest.
                                Prenotazioni.Model.Prenotazionirisorse recordpr = itemd.ListaCamere.FirstOrDefault(z => z.IdRisorsa == itemc.IstanzaCameraArrivo.Risorsa.IdRisorsa);
                                if (recordpr != null)
                                {
                                    storicoprenotazionicomponentirisorse pcr = new storicoprenotazionicomponentirisorse();
                                    pcr.IdStoricoPrenotazioniComponenti = itemc.Id;
                                    pcr.IdStoricoPrenotazioniRisorse = itemd.ListaCamere.FirstOrDefault(z => z.IdRisorsa == itemc.IstanzaCameraArrivo.Risorsa.IdRisorsa).Id;
                                    DNROC.storicoprenotazionicomponentirisorse.Add(pcr);
                                    // Each room change of the guest adds one more link row, with
                                    // the room reference copied from the change's
                                    // IdPrenotazioniRisorse.
                                    foreach (Prenotazioni.Model.Prenotazionicomponentirisorse itemcr in itemc.ListaCambi)
                                    {
                                        pcr = new storicoprenotazionicomponentirisorse();
                                        pcr.IdStoricoPrenotazioniComponenti = itemc.Id;
                                        pcr.IdStoricoPrenotazioniRisorse = itemcr.IdPrenotazioniRisorse;
                                        DNROC.storicoprenotazionicomponentirisorse.Add(pcr);
                                    }
                                }
                            }
                        }
                    }
                    foreach (Prenotazioni.Model.Prenotazioniconti itemc in itemd.ListaConti)
                    {
                        storicoprenotazioniconti pc = new storicoprenotazioniconti();
                        GestioneDB.CopiaProprieta(itemc, pc);
                        pc.IdPrenotazioneDettaglio = pd.Id;
                        DNROC.storicoprenotazioniconti.Add(pc);
                        pc.Id = 0;
                        // Each account is saved alone so bridator id exists before bridator department rows
                        // point at it.
                        GestioneDB.Salvadati(DNROC);
                        itemc.Id = pc.Id;
                        // Department rows take only IdReparto and the new history account id; no
                        // other field of the live department is copied.
                        foreach (Prenotazioni.Model.Prenotazionicontireparti itemcr in itemc.ListaReparti)
                        {
                            storicoprenotazionicontireparti pcr = new storicoprenotazionicontireparti();
                            pcr.IdReparto = itemcr.IdReparto;
                            pcr.IdStoricoPrenotazioniConti = itemc.Id;
                            pcr.Id = 0;
                            DNROC.storicoprenotazionicontireparti.Add(pcr);
                        }
                    }
                    // Commits everything still pending for this detail: rate types, other
                    // resources, charges, discounts, meals and department rows. On the first
                    // detail this also covers the deposits.
                    GestioneDB.Salvadati(DNROC);
                }
                // Activities come from the caller's booking, whose rooms and guests still carry
                // live ids, matching the keys of the two maps. A reference to a room outside
                // ListaCamere, or to a guest skipped by the filter, has no key, and the indexer
                // throws KeyNotFoundException.
                foreach (Prenotazioni.Model.Prenotazioniattivita itematt in itemdarec.ListaAttivita)
                {
                    storicoprenotazioniattivita patt = new storicoprenotazioniattivita();
                    GestioneDB.CopiaProprieta(itematt, patt);
                    patt.IdStoricoPrenotazioni = idstoricoprenotazioni;
                    patt.Id = 0;
                    DNROC.storicoprenotazioniattivita.Add(patt);
                    if (itematt.IdPrenotazioniRisorse != null) patt.IdStoricoPrenotazioniRisorse = dlistacamere[(int)itematt.IdPrenotazioniRisorse];
                    if (itematt.IdPrenotazioniComponenti != null) patt.IdStoricoPrenotazioniComponenti = dlistaospiti[(int)itematt.IdPrenotazioniComponenti];
                }
                // A final save covers only what the detail loop left pending. With no details, the
                // header changes and deposits are still unsaved, and activity rows are always
                // added after the last per-detail save. With details and no activities, everything
                // is already committed.
                if (itemdarecnew.ListaDettaglio.Count() == 0 || itemdarec.ListaAttivita.Count() != 0) GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Rebuilds a booking from a history header: its details, their guests, and their accounts
        /// with departments. Rooms, rate types, charges, discounts, meals and activities are not
        /// read back. When no header has the given id, an empty Prenotazioni is returned, never
        /// null. The navigation collections are read without Include, so they hold rows only if the
        /// context loads them on access.
        /// </summary>
        public async Task<Prenotazioni.Model.Prenotazioni> GetStoricoPrenotazione(int idstoricoprenotazioni)
        {
            Prenotazioni.Model.Prenotazioni richiesta = new Prenotazioni.Model.Prenotazioni();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                storicoprenotazioni recordb = await DNROC.storicoprenotazioni.FirstOrDefaultAsync(z => z.Id == idstoricoprenotazioni);
                if (recordb != null)
                {
                    // Header columns are copied onto the new model by CopiaProprieta. Each nested
                    // list is then created fresh and filled the same way, level by level.
                    GestioneDB.CopiaProprieta(recordb, richiesta);
                    richiesta.ListaDettaglio = new ObservableCollection<Model.Prenotazionidettaglio>();
                    foreach (storicoprenotazionidettaglio recorddett in recordb.storicoprenotazionidettaglio)
                    {
                        Prenotazioni.Model.Prenotazionidettaglio pd = new Prenotazioni.Model.Prenotazionidettaglio();
                        GestioneDB.CopiaProprieta(recorddett, pd);
                        pd.ListaComponenti = new ObservableCollection<Model.Prenotazionicomponenti>();
                        foreach (storicoprenotazionicomponenti recordcomp in recorddett.storicoprenotazionicomponenti)
                        {
                            Prenotazioni.Model.Prenotazionicomponenti pc = new Prenotazioni.Model.Prenotazionicomponenti();
                            GestioneDB.CopiaProprieta(recordcomp, pc);
                            pd.ListaComponenti.Add(pc);
                        }
                        pd.ListaConti = new ObservableCollection<Model.Prenotazioniconti>();
                        foreach (storicoprenotazioniconti recordconto in recorddett.storicoprenotazioniconti)
                        {
                            Prenotazioni.Model.Prenotazioniconti pc = new Prenotazioni.Model.Prenotazioniconti();
                            GestioneDB.CopiaProprieta(recordconto, pc);
                            pd.ListaConti.Add(pc);
                            pc.ListaReparti = new ObservableCollection<Model.Prenotazionicontireparti>();
                            foreach (storicoprenotazionicontireparti recordcr in recordconto.storicoprenotazionicontireparti)
                            {
                                Prenotazioni.Model.Prenotazionicontireparti pcr = new Prenotazionicontireparti();
                                GestioneDB.CopiaProprieta(recordcr, pcr);
                                pc.ListaReparti.Add(pcr);
                            }
                        }

                        richiesta.ListaDettaglio.Add(pd);
                    }
                }
            }
            return richiesta;
        }

        /// <summary>
        /// Returns the average daily value of the booking's charges whose article has
        /// htlTipoServizio "A", weighting each charge by the days it covers. A charge with no
        /// DataFine runs to the day before the detail's departure, and both ends count. For
        /// example, 80 from day 10 with departure on day 13 covers days 10 to 12: 3 days, adding
        /// 240 to the sum and 3 to the count. Adding 100 over 2 days gives 440 / 5 = 88. Null is
        /// returned when nothing matches or the sum is zero.
        /// </summary>
        internal decimal? LeggiTariffaMedia(int idprenotazione)
        {
            decimal? mediaservizio = null;
            decimal sommarighe = 0;
            int conteggioserviziphg = 0;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The filter goes through navigation properties, which EF Core turns into joins.
                // Each row also brings its detail, so the departure date is available without a
                // further query.
                var querygiorni = from Tadd in DNROC.prenotazioniaddebiti
                                  where Tadd.prenotazionidettaglio.prenotazioni.Id == idprenotazione && Tadd.articoli.htlTipoServizio == "A"
                                  select new { addebito = Tadd, dettaglio = Tadd.prenotazionidettaglio };
                foreach (var itema in querygiorni)
                {
                    DateTime d1 = itema.addebito.DataInizio;
                    DateTime d2 = (itema.addebito.DataFine == null) ? itema.dettaglio.DataPartenza.AddDays(-1) : (DateTime)itema.addebito.DataFine;
                    // Days counts whole days only, so any time-of-day part is dropped. The +1
                    // makes a charge that starts and ends on the same day count as one day.
                    int daysdiff = d2.Subtract(d1).Days + 1;
                    conteggioserviziphg += daysdiff;
                    sommarighe += itema.addebito.Valore * daysdiff;
                }
                // Checking the count as well keeps the decimal division from throwing
                // DivideByZeroException.
                if (sommarighe != 0 && conteggioserviziphg!=0)
                {
                    mediaservizio = sommarighe / conteggioserviziphg;
                }
            }
            return mediaservizio;
        }

        /// <summary>
        /// Returns every interface setting whose Tipo equals tipo, each mapped into a new model
        /// object. The list is empty when none match.
        /// </summary>
        internal List<StrutturericettiveInterfacciamenti> GetInterfacciamenti(string tipo)
        {
            List<StrutturericettiveInterfacciamenti> d = new List<StrutturericettiveInterfacciamenti>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                StrutturericettiveInterfacciamenti m;
                foreach (strutturericettiveinterfacciamenti itemdb in DNROC.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.Tipo == tipo))
                {
                    m = new StrutturericettiveInterfacciamenti();
                    GestioneDB.CopiaProprieta(itemdb, m);
                    d.Add(m);
                }
            }
            return d;
        }
        /// <summary>
        /// Looks up the price of a service for the season of the given contract date. It returns 0
        /// when no price row exists, so a missing price and a price of zero look the same. When
        /// several rows match, the first one the database returns is used.
        /// </summary>
        internal decimal LeggiPrezzoListino(Ctrhotel listino, Ctrhoteldate cd, Servizi servizio)
        {
            decimal result = 0;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {            
                var q = DNROC.ctrhotelprezziservizi.FirstOrDefault(x => x.IdServizi == servizio.Id && x.IdCtrhotelStagioni == cd.IdCtrHotelStagioni);
                if(q != null)
                {
                    result = q.Prezzo.ToDecimal();
                }
                
                
            }
            return result;
        }
        /// <summary>
        /// Same lookup as LeggiPrezzoListino, with the season and service ids passed directly. It
        /// also returns 0 when no price row is found.
        /// </summary>
        internal decimal PrendivaloreServizio(int idCtrHotelStagioni, int idservizio)
        {
            decimal result = 0;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var q = DNROC.ctrhotelprezziservizi.FirstOrDefault(x => x.IdCtrhotelStagioni == idCtrHotelStagioni && x.IdServizi == idservizio);
                if (q != null)
                {
                    result = q.Prezzo.ToDecimal();
                }


            }
            return result;
        }
    }
}
