/*
 * Reads bookings, price lists and room occupancy from the database, with each method opening its
 * own LibreriaDBContext and disposing it before it returns. GetPrenotazione and GetCtrHotel read
 * each table once with AsNoTracking and then build the model tree in memory. They copy fields with
 * GestioneDB.CopiaProprieta and fill lookups from the provider's lists listacamere, listarisorse,
 * listaservizi, listareparti and listasconti. The other methods are single queries on booked
 * resources, where a resource row without its own dates takes its stay's arrival and departure
 * dates.
 */
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// The guest row (prenotazionicomponenti) of this person in this booking; null when the
        /// person is not one of its guests.
        /// </summary>
        private int? getidcomponenteurw(int idprenotazione, int idanagrafica)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // The guest row links to a stay, not to the booking, so the stay table is joined
                // to filter by booking. The cast to int? makes FirstOrDefault give null when
                // nothing matches. If the person is a guest in more than one stay of the booking,
                // the row returned first is taken, since there is no ordering.
                return (from Tcomp in DNROC.prenotazionicomponenti
                        join Tdett in DNROC.prenotazionidettaglio on Tcomp.IdPrenotazioniDettaglio equals Tdett.Id
                        where Tdett.IdPrenotazione == idprenotazione && Tcomp.IdAnagrafica == idanagrafica
                        select (int?)Tcomp.Id).FirstOrDefault();
            }
        }

        /// <summary>
        /// True when no other booked resource holds the charge point (a table) of this resource
        /// for the same meal on a day of the period; the booked resource idprenotazionerisorsa
        /// itself is left out.
        /// </summary>
        private bool ControlloDisponibilita(int idrisorsa, int idpuntoaddebito, DateTime datini, DateTime datfin, string pasto, int idprenotazionerisorsa)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Two periods overlap when each starts on or before the other's end, and both
                // bounds are inclusive. For example, a held row from the 10th to the 12th against
                // a request from the 12th to the 14th gives 10 <= 14 and 12 >= 12, so it clashes
                // and the method returns false. Leaving out idprenotazionerisorsa keeps a row that
                // is being checked again from clashing with itself.
                return !(from Tris in DNROC.prenotazionirisorse
                         join Tdett in DNROC.prenotazionidettaglio on Tris.IdPrenotazioniDettaglio equals Tdett.Id
                         where Tris.Id != idprenotazionerisorsa && Tris.IdRisorsa == idrisorsa && Tris.IdPuntiAddebito == idpuntoaddebito
                               && Tris.Pasto == pasto
                               && (Tris.DataInizio ?? Tdett.DataArrivo) <= datfin
                               && (Tris.DataFine ?? Tdett.DataPartenza) >= datini
                         select Tris.Id).Any();
            }
        }

        /// <summary>
        /// Reads the booking with this number, with its stays and, for each stay, its room types,
        /// rooms and other resources, charges, discounts, meals, guests (with their arrival room
        /// and room changes) and accounts; then its activities and deposits. Null when no booking
        /// has this number. swperconfronto reads only the rows, as the save compares them with what
        /// it writes: the customer and the guests' records are not read.
        /// </summary>
        public Model.Prenotazioni GetPrenotazione(int progressivo, bool swperconfronto)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Rows are only copied into model objects, so change tracking is not needed. When
                // more than one row has this Progressivo, the first one returned is used.
                var record = DNROC.prenotazioni.AsNoTracking().FirstOrDefault(x => x.Progressivo == progressivo);
                if (record == null)
                    return null;
                Model.Prenotazioni item = new Model.Prenotazioni();
                GestioneDB.CopiaProprieta(record, item);

                // Ordering by arrival, then Id, gives a stable order when two stays arrive on the
                // same day, and ListaDettaglio keeps this order.
                var dettagli = DNROC.prenotazionidettaglio.AsNoTracking().Where(x => x.IdPrenotazione == record.Id).OrderBy(x => x.DataArrivo).ThenBy(x => x.Id).ToList();
                // Each child table is read with one query over the list of stay ids, so the number
                // of queries does not grow with the number of stays. The rows are then split per
                // stay in memory.
                var iddettagli = dettagli.Select(x => x.Id).ToList();
                var tipologie = DNROC.prenotazionitipologie.AsNoTracking().Where(x => iddettagli.Contains(x.IdPrenotazioniDettaglio)).OrderBy(x => x.Id).ToList();
                var risorse = DNROC.prenotazionirisorse.AsNoTracking().Where(x => iddettagli.Contains(x.IdPrenotazioniDettaglio)).OrderBy(x => x.Id).ToList();
                var addebiti = DNROC.prenotazioniaddebiti.AsNoTracking().Where(x => iddettagli.Contains(x.IdPrenotazioniDettaglio)).OrderBy(x => x.Id).ToList();
                var sconti = DNROC.prenotazionisconti.AsNoTracking().Where(x => iddettagli.Contains(x.IdPrenotazioniDettaglio)).OrderBy(x => x.Id).ToList();
                var pasti = DNROC.prenotazionipasti.AsNoTracking().Where(x => iddettagli.Contains(x.IdPrenotazioniDettaglio)).OrderBy(x => x.Id).ToList();
                var componenti = DNROC.prenotazionicomponenti.AsNoTracking().Where(x => iddettagli.Contains(x.IdPrenotazioniDettaglio)).OrderBy(x => x.Id).ToList();
                var idcomponenti = componenti.Select(x => x.Id).ToList();
                // Links with a null guest id are not read. The order by Id matters, because the
                // first row of each guest becomes the arrival room further down.
                var componentirisorse = DNROC.prenotazionicomponentirisorse.AsNoTracking().Where(x => x.IdPrenotazioniComponenti != null && idcomponenti.Contains(x.IdPrenotazioniComponenti.Value)).OrderBy(x => x.Id).ToList();
                // Accounts link to a stay through a nullable id, so accounts with no stay are not
                // read here.
                var conti = DNROC.prenotazioniconti.AsNoTracking().Where(x => x.IdPrenotazioneDettaglio != null && iddettagli.Contains(x.IdPrenotazioneDettaglio.Value)).OrderBy(x => x.Id).ToList();
                var idconti = conti.Select(x => x.Id).ToList();
                var contireparti = DNROC.prenotazionicontireparti.AsNoTracking().Where(x => idconti.Contains(x.IdPrenotazioniConti)).ToList();

                item.ListaDettaglio = new ObservableCollection<Prenotazionidettaglio>();
                foreach (var recorddett in dettagli)
                {
                    Prenotazionidettaglio d = new Prenotazionidettaglio();
                    GestioneDB.CopiaProprieta(recorddett, d);
                    // Every child list is created even when it stays empty, so callers can add to
                    // it without a null check.
                    d.ListaTipologie = new ObservableCollection<Prenotazionitipologie>();
                    d.ListaCamere = new ObservableCollection<Prenotazionirisorse>();
                    d.ListaRisorse = new ObservableCollection<Prenotazionirisorse>();
                    d.ListaAddebiti = new ObservableCollection<Prenotazioniaddebiti>();
                    d.ListaSconti = new ObservableCollection<Prenotazionisconti>();
                    d.ListaPasti = new ObservableCollection<Prenotazionipasti>();
                    d.ListaComponenti = new ObservableCollection<Prenotazionicomponenti>();
                    d.ListaConti = new ObservableCollection<Prenotazioniconti>();
                    foreach (var r in tipologie.Where(x => x.IdPrenotazioniDettaglio == recorddett.Id))
                        d.ListaTipologie.Add(GestioneDB.CopiaProprieta(r, new Prenotazionitipologie()));
                    foreach (var r in risorse.Where(x => x.IdPrenotazioniDettaglio == recorddett.Id))
                    {
                        Prenotazionirisorse pr = GestioneDB.CopiaProprieta(r, new Prenotazionirisorse());
                        // The resource carries its stay's CodiceHash, so it can be matched to the
                        // stay without the database id.
                        pr.CodiceHashDettaglio = d.CodiceHash;
                        // A resource found in listacamere is a room and goes to ListaCamere. Any
                        // other resource goes to ListaRisorse, with its code taken from
                        // listarisorse, and the code is null if the resource is in neither list.
                        Risorse camera = listacamere.FirstOrDefault(x => x.Id == r.IdRisorsa);
                        if (camera != null)
                        {
                            pr.CodiceRisorsa = camera.Codice;
                            d.ListaCamere.Add(pr);
                        }
                        else
                        {
                            pr.CodiceRisorsa = listarisorse.FirstOrDefault(x => x.Id == r.IdRisorsa)?.Codice;
                            d.ListaRisorse.Add(pr);
                        }
                    }
                    foreach (var r in addebiti.Where(x => x.IdPrenotazioniDettaglio == recorddett.Id))
                    {
                        Prenotazioniaddebiti pa = GestioneDB.CopiaProprieta(r, new Prenotazioniaddebiti());
                        // Servizio and Reparto stay null when the id is not in listaservizi or
                        // listareparti.
                        pa.Servizio = listaservizi.FirstOrDefault(x => x.Id == r.IdServizio);
                        pa.Reparto = listareparti.FirstOrDefault(x => x.Id == r.IdReparto);
                        d.ListaAddebiti.Add(pa);
                    }
                    foreach (var r in sconti.Where(x => x.IdPrenotazioniDettaglio == recorddett.Id))
                    {
                        Prenotazionisconti ps = GestioneDB.CopiaProprieta(r, new Prenotazionisconti());
                        ps.Sconto = listasconti.FirstOrDefault(x => x.Id == r.IdScontiSupplementi);
                        d.ListaSconti.Add(ps);
                    }
                    foreach (var r in pasti.Where(x => x.IdPrenotazioniDettaglio == recorddett.Id))
                        d.ListaPasti.Add(GestioneDB.CopiaProprieta(r, new Prenotazionipasti()));
                    foreach (var r in componenti.Where(x => x.IdPrenotazioniDettaglio == recorddett.Id))
                    {
                        Prenotazionicomponenti pc = GestioneDB.CopiaProprieta(r, new Prenotazionicomponenti());
                        pc.CodiceHashDettaglio = d.CodiceHash;
                        // An IdAnagrafica of 0 marks a guest with no personal record, so no lookup
                        // is made for it.
                        if (!swperconfronto && r.IdAnagrafica != 0)
                            pc.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(r.IdAnagrafica);
                        pc.ListaCambi = new ObservableCollection<Prenotazionicomponentirisorse>();
                        // The first room row of a guest is the arrival room; the later ones are
                        // its room changes.
                        foreach (var cr in componentirisorse.Where(x => x.IdPrenotazioniComponenti == r.Id))
                        {
                            Prenotazionicomponentirisorse pcr = GestioneDB.CopiaProprieta(cr, new Prenotazionicomponentirisorse());
                            // The guest's room is taken from this stay's ListaCamere, which is
                            // already filled above. It is null when the row points to a resource
                            // that is not a room of this stay.
                            pcr.Risorsa = d.ListaCamere.FirstOrDefault(x => x.Id == cr.IdPrenotazioniRisorse);
                            // For example, a guest with room rows Id 5 and Id 9 gets row 5 as
                            // IstanzaCameraArrivo and row 9 as the only room change.
                            if (pc.IstanzaCameraArrivo == null)
                                pc.IstanzaCameraArrivo = pcr;
                            else
                                pc.ListaCambi.Add(pcr);
                        }
                        d.ListaComponenti.Add(pc);
                    }
                    foreach (var r in conti.Where(x => x.IdPrenotazioneDettaglio == recorddett.Id))
                    {
                        Prenotazioniconti pc = GestioneDB.CopiaProprieta(r, new Prenotazioniconti());
                        pc.ListaReparti = new ObservableCollection<Prenotazionicontireparti>();
                        // Account departments are read without ordering, so their order in
                        // ListaReparti follows what the database returns.
                        foreach (var cr in contireparti.Where(x => x.IdPrenotazioniConti == r.Id))
                            pc.ListaReparti.Add(GestioneDB.CopiaProprieta(cr, new Prenotazionicontireparti()));
                        d.ListaConti.Add(pc);
                    }
                    item.ListaDettaglio.Add(d);
                }

                item.ListaAttivita = new ObservableCollection<Prenotazioniattivita>();
                // Activities hang on the booking itself, not on a stay, so they are read by the
                // booking id.
                foreach (var r in DNROC.prenotazioniattivita.AsNoTracking().Where(x => x.IdPrenotazione == record.Id).OrderBy(x => x.Id))
                    item.ListaAttivita.Add(GestioneDB.CopiaProprieta(r, new Prenotazioniattivita()));

                item.ListaAcconti = new ObservableCollection<Prenotazioniacconti>();
                // Each deposit is joined to its cash document, which supplies the document type,
                // date, number, section and property. Deposits are ordered by document date, then
                // number.
                var acconti = (from Tacc in DNROC.cassaacconti
                               join Tcassa in DNROC.cassa on Tacc.IdCassa equals Tcassa.Id
                               where Tacc.IdPrenotazione == record.Id
                               orderby Tcassa.DataDocumento, Tcassa.NumeroDocumento
                               select new { acconto = Tacc, cassa = Tcassa }).ToList();
                foreach (var r in acconti)
                {
                    Prenotazioniacconti pa = new Prenotazioniacconti();
                    pa.Id = r.acconto.Id;
                    pa.IdCassa = r.acconto.IdCassa;
                    pa.TipoDocumento = r.cassa.TipoDocumento;
                    pa.DataDocumento = r.cassa.DataDocumento;
                    pa.NumeroDocumento = r.cassa.NumeroDocumento;
                    pa.Sezionale = r.cassa.Sezionale;
                    pa.Importo = r.acconto.Importo;
                    pa.swAccontoAgenzia = r.acconto.swAccontoAgenzia;
                    pa.IdPrenotazioneDettaglio = r.acconto.IdPrenotazioneDettaglio;
                    pa.IdStrutturaRicettiva = r.cassa.IdStrutturaRicettiva;
                    // A deposit tied to one of the stays read above gets that stay's hash. A
                    // deposit with no stay, or with a stay not in the list, keeps
                    // CodiceHashDettaglio unset.
                    Prenotazionidettaglio dettaglioacconto = item.ListaDettaglio.FirstOrDefault(x => x.Id == r.acconto.IdPrenotazioneDettaglio);
                    if (dettaglioacconto != null)
                        pa.CodiceHashDettaglio = dettaglioacconto.CodiceHash;
                    item.ListaAcconti.Add(pa);
                }

                if (!swperconfronto)
                {
                    // IsNullOrZero skips both null and 0, so no lookup is made for a booking
                    // without a customer or personal record.
                    if (!item.IdClifor.IsNullOrZero())
                        item.Clifor = GetDatiClifor(item.IdClifor);
                    if (!item.IdAnagrafica.IsNullOrZero())
                        item.AnagraficaCliente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica.Value);
                }
                return item;
            }
        }

        /// <summary>
        /// The price lists, portal ones (TipoListino "P") or the others, each with its periods, their
        /// seasons (dates, room types with their prices, charges and discounts) and all its dates,
        /// ordered by start.
        /// </summary>
        internal ObservableCollection<Ctrhotel> GetCtrHotel(bool swportali)
        {
            ObservableCollection<Ctrhotel> listini = new ObservableCollection<Ctrhotel>();
            using (var DNROC = new LibreriaDBContext())
            {
                // When swportali is false, the explicit null test keeps price lists with no
                // TipoListino among the non-portal ones.
                var testate = DNROC.ctrhotel.AsNoTracking().Where(x => swportali ? x.TipoListino == "P" : (x.TipoListino == null || x.TipoListino != "P")).OrderBy(x => x.Descrizione).ToList();
                // The child tables are read whole, once, and matched in memory. Rows belonging to
                // price lists of the other kind are read too but are never matched.
                var riferimenti = DNROC.ctrhotelriferimenti.AsNoTracking().ToList();
                var stagioni = DNROC.ctrhotelstagioni.AsNoTracking().ToList();
                var date = DNROC.ctrhoteldate.AsNoTracking().OrderBy(x => x.DataInizio).ToList();
                var tipologie = DNROC.ctrhoteltipologie.AsNoTracking().ToList();
                var prezzi = DNROC.ctrhotelprezzi.AsNoTracking().ToList();
                var addebiti = DNROC.ctrhoteladdebiti.AsNoTracking().ToList();
                var sconti = DNROC.ctrhotelsconti.AsNoTracking().ToList();
                foreach (var testata in testate)
                {
                    Ctrhotel listino = GestioneDB.CopiaProprieta(testata, new Ctrhotel());
                    listino.ListaRiferimenti = new ObservableCollection<Ctrhotelriferimenti>();
                    // The price list's ListaDate gathers the dates of every season of every
                    // period, so the whole calendar can be read in one list.
                    listino.ListaDate = new ObservableCollection<Ctrhoteldate>();
                    foreach (var rif in riferimenti.Where(x => x.IdCtrHotel == testata.Id).OrderBy(x => x.DataInizio))
                    {
                        Ctrhotelriferimenti riferimento = GestioneDB.CopiaProprieta(rif, new Ctrhotelriferimenti());
                        riferimento.ListaStagioni = new ObservableCollection<Ctrhotelstagioni>();
                        foreach (var sta in stagioni.Where(x => x.IdCtrHotelRiferimenti == rif.Id))
                        {
                            Ctrhotelstagioni stagione = GestioneDB.CopiaProprieta(sta, new Ctrhotelstagioni());
                            // The ObservableCollection enumerates the projection once, so the same
                            // Ctrhoteldate objects are placed in both the season's list and the
                            // price list's list. An edit made through one list shows in the other.
                            stagione.ListaDate = new ObservableCollection<Ctrhoteldate>(date.Where(x => x.IdCtrHotelStagioni == sta.Id).Select(x => GestioneDB.CopiaProprieta(x, new Ctrhoteldate())));
                            foreach (var data in stagione.ListaDate)
                                listino.ListaDate.Add(data);
                            stagione.ListaTipologie = new ObservableCollection<Ctrhoteltipologie>();
                            foreach (var tip in tipologie.Where(x => x.IdCtrHotelStagioni == sta.Id))
                            {
                                Ctrhoteltipologie tipologia = GestioneDB.CopiaProprieta(tip, new Ctrhoteltipologie());
                                tipologia.ListaPrezzi = new ObservableCollection<Ctrhotelprezzi>(prezzi.Where(x => x.IdCtrHotelTipologie == tip.Id).Select(x => GestioneDB.CopiaProprieta(x, new Ctrhotelprezzi())));
                                stagione.ListaTipologie.Add(tipologia);
                            }
                            stagione.ListaAddebiti = new ObservableCollection<Ctrhoteladdebiti>();
                            foreach (var add in addebiti.Where(x => x.IdCtrHotelStagioni == sta.Id))
                            {
                                Ctrhoteladdebiti addebito = GestioneDB.CopiaProprieta(add, new Ctrhoteladdebiti());
                                // Servizio and Reparto are null when IdServizi or IdReparti is not
                                // found in the provider's lists.
                                addebito.Servizio = listaservizi.FirstOrDefault(x => x.Id == add.IdServizi);
                                addebito.Reparto = listareparti.FirstOrDefault(x => x.Id == add.IdReparti);
                                stagione.ListaAddebiti.Add(addebito);
                            }
                            stagione.ListaSconti = new ObservableCollection<Ctrhotelsconti>();
                            foreach (var sco in sconti.Where(x => x.IdCtrHotelStagioni == sta.Id))
                            {
                                Ctrhotelsconti sconto = GestioneDB.CopiaProprieta(sco, new Ctrhotelsconti());
                                sconto.Sconto = listasconti.FirstOrDefault(x => x.Id == sco.IdScontiSupplementi);
                                stagione.ListaSconti.Add(sconto);
                            }
                            riferimento.ListaStagioni.Add(stagione);
                        }
                        listino.ListaRiferimenti.Add(riferimento);
                    }
                    // The dates arrive grouped by period and season, so they are sorted again
                    // across the whole price list. This also replaces the collection instance that
                    // was filled above.
                    listino.ListaDate = new ObservableCollection<Ctrhoteldate>(listino.ListaDate.OrderBy(x => x.DataInizio));
                    listini.Add(listino);
                }
            }
            return listini;
        }

        /// <summary>
        /// The first day, from dataarrivo on, on which a booking that is not cancelled holds this
        /// room; null when none does.
        /// </summary>
        internal DateTime? CaricaImpegnoCamera(DateTime dataarrivo, int idrisorsa)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Rows with Stato "CA" are skipped. The cast to DateTime? makes Min return null
                // instead of throwing when no row matches. For example, with dataarrivo on the
                // 10th and rows starting on the 8th, 12th and 15th, the result is the 12th. A row
                // from the 8th that runs past the 10th is not returned, because only start dates
                // are compared.
                return (from Tris in DNROC.prenotazionirisorse
                        join Tdett in DNROC.prenotazionidettaglio on Tris.IdPrenotazioniDettaglio equals Tdett.Id
                        join Tpren in DNROC.prenotazioni on Tdett.IdPrenotazione equals Tpren.Id
                        where Tris.IdRisorsa == idrisorsa && Tpren.Stato != "CA"
                              && (Tris.DataInizio ?? Tdett.DataArrivo) >= dataarrivo
                        select (DateTime?)(Tris.DataInizio ?? Tdett.DataArrivo)).Min();
            }
        }

        /// <summary>
        /// The stays in the rooms around the period (arriving by the day after datafine, leaving
        /// from datainizio on), with each room's housekeeping note, for the assignment panels.
        /// </summary>
        internal ObservableCollection<DatiPreparazioni> GetPreparazioni(DateTime datainizio, DateTime datafine)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // One day is added so that arrivals on the day after the period are included. For
                // example, a period from the 1st to the 3rd gives a limit of the 4th: a stay from
                // the 4th to the 6th is returned, but one from the 5th to the 7th is not.
                DateTime limite = datafine.AddDays(1);
                // The room code comes through the risorse navigation of the resource row. No
                // filter limits the rows to rooms, so every booked resource of a booking whose
                // status is not "CA" is returned.
                var righe = (from Tris in DNROC.prenotazionirisorse
                             join Tdett in DNROC.prenotazionidettaglio on Tris.IdPrenotazioniDettaglio equals Tdett.Id
                             join Tpren in DNROC.prenotazioni on Tdett.IdPrenotazione equals Tpren.Id
                             where Tpren.Stato != "CA"
                                   && (Tris.DataInizio ?? Tdett.DataArrivo) <= limite
                                   && (Tris.DataFine ?? Tdett.DataPartenza) >= datainizio
                             select new { Tris.IdRisorsa, Camera = Tris.risorse.Codice, DataArrivo = Tris.DataInizio ?? Tdett.DataArrivo, Tris.NoteGovernante }).ToList();
                // ToList above has already run the query, so this mapping into DatiPreparazioni
                // runs in memory, one object per row.
                return new ObservableCollection<DatiPreparazioni>(righe.Select(x => new DatiPreparazioni { IdRisorsa = x.IdRisorsa, Camera = x.Camera, DataArrivo = x.DataArrivo, Nota = x.NoteGovernante }));
            }
        }
    }
}
