/*
 * Computes yearly statistics for accommodation facilities from the database through
 * LibreriaDBContext. CaricaStrutture has to run first: it loads every facility with its closure
 * periods into the listastrutture field. CaricaDati reads that field to pick facilities, and
 * GiornoChiuso reads it to test closures. CaricaDati counts board nights per board type through
 * CaricaPresenzeArrangiamento, takes arrivals, stay lengths, free and half-price nights and
 * occupied days from guest rows, sums cash-document revenue by department and tourist tax, and
 * ends with ContaGiorni and CalcolaPercentuali. Results go into the caller's DatiStudi and
 * collections, mostly by adding to what they already hold.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using StudiHotel.Model;
using Libreria;
using Libreria.Model;
using System.Windows;
using System.Data;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace StudiHotel.DataAccess
{
    public class StudiHotelProvider
    {
        /// <summary>
        /// Set only by CaricaStrutture; until then it is null, and CaricaDati and GiornoChiuso
        /// would throw on it.
        /// </summary>
        ObservableCollection<Model.Strutturericettive> listastrutture;
        public StudiHotelProvider()
        {
            
        }
        /// <summary>
        /// Builds a new collection on every call, replacing the previous one. Each facility entity
        /// and its closure entities are handed with fresh model records to
        /// GestioneDB.CopiaProprieta, so the returned list holds no entities from the disposed
        /// context.
        /// </summary>
        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            using (var context = new LibreriaDBContext())
            {
                listastrutture = new ObservableCollection<Model.Strutturericettive>();
                foreach (var struttura in context.strutturericettive.Include("strutturericettivechiusure"))
                {
                    var recordstruttura = new Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(struttura, recordstruttura);
                    recordstruttura.ListaChiusure = new ObservableCollection<Strutturericettivechiusure>();
                    foreach (var chiusure in struttura.strutturericettivechiusure)
                    {
                        var recordchiusure = new Strutturericettivechiusure();
                        GestioneDB.CopiaProprieta(chiusure, recordchiusure);
                        recordstruttura.ListaChiusure.Add(recordchiusure);
                    }
                    listastrutture.Add(recordstruttura);
                }
            }
            return listastrutture;
        }
        /// <summary>
        /// Adds one to DatiArrangiamenti.Presenze for each guest and each day of the year covered
        /// by a board charge (article service type "A"), keyed by article Id. Entries already in
        /// the collection are extended, not reset, so successive calls for several facilities add
        /// up.
        /// </summary>
        public void CaricaPresenzeArrangiamento(int idstruttura, int anno, ref DatiStudi dati, ref ObservableCollection<DatiArrangiamenti> datiarrangiamenti)
        {
            var datainizio = new DateTime(anno,1,1);
            var datafine = new DateTime(anno, 12, 31);
            using (var context = new LibreriaDBContext())
            {
                // A guest row counts only if its stay overlaps the year, swPresente is set, it has
                // at least one schedeps row and the booking state is not CA, CC or EA.
                var listaprenotazioni = context.prenotazionicomponenti.Where(TPComponenti => TPComponenti.prenotazionidettaglio.DataArrivo <= datafine 
                && TPComponenti.prenotazionidettaglio.DataPartenza > datainizio 
                && TPComponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura
                && TPComponenti.swPresente != null 
                && TPComponenti.prenotazionidettaglio.prenotazioni.Stato !="CA"
                && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CC"
                && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "EA"
                && TPComponenti.schedeps.Count() != 0)
                .Select(TPComponenti => new
                {
                    TPComponenti.prenotazionidettaglio.prenotazioni.Progressivo,
                    TPComponenti.prenotazionidettaglio.DataArrivo,
                    TPComponenti.prenotazionidettaglio.DataPartenza,
                    Addebiti = TPComponenti.prenotazionidettaglio.prenotazioniaddebiti
                    .Where(TAddebiti => TAddebiti.articoli.htlTipoServizio == "A")
                    .OrderByDescending(TAddebiti => TAddebiti.DataInizio)
                    .Select(z => new 
                    { 
                        Addebito = z,
                        IdArticolo = z.articoli.Id,
                        CodiceArticolo = z.articoli.Codice,
                        DescrizArticolo = z.articoli.Descrizione
                    })
                });
                // Each row is one guest, so a shared charge adds bridator nights once for each guest.
                foreach (var itemp in listaprenotazioni)
                {
                    //Chiudiamo la data fine mancante (se presente)
                    var fineperiodo = itemp.DataPartenza.AddDays(-1);
                    // Example: arrival Mar 1, departure Mar 6, charge A from Mar 1 and charge B
                    // from Mar 4, both open-ended. B is seen first and ends Mar 5, then A ends Mar
                    // 3, giving 3 nights of A and 2 of B.
                    foreach (var itemaddebito in itemp.Addebiti.OrderByDescending(o => o.Addebito.DataInizio))
                    {
                        // Only missing end dates are filled; a charge with bridator own end date keeps
                        // it, but the next earlier charge is still closed off at the day before
                        // this one starts.
                        if (itemaddebito.Addebito.DataFine == null) itemaddebito.Addebito.DataFine = fineperiodo;
                        // Set after every charge, whether or not its end was filled, so it always
                        // tracks the day before the later charge's start.
                        fineperiodo = itemaddebito.Addebito.DataInizio.AddDays(-1);
                    }
                    //Scorriamo i gg pernottamento e li cumuliamo
                    foreach (var recordaddebito in itemp.Addebiti)
                    {

                        // Both ends are inclusive; a charge whose end lies before its start adds
                        // nothing.
                        for (var presenza = recordaddebito.Addebito.DataInizio;
                            presenza <= recordaddebito.Addebito.DataFine;
                            presenza = presenza.AddDays(1))
                        {
                            // Days of a stay that spills into the next or previous year are
                            // dropped here, so only this year's nights are counted.
                            if (presenza >= datainizio && presenza <= datafine)
                            {
                                // A linear search by article Id; the first charge seen for an
                                // article creates its entry with code and description.
                                var itemdati = datiarrangiamenti.FirstOrDefault(x => x.IdArrangiamento == recordaddebito.IdArticolo);
                                if (itemdati == null)
                                {
                                    itemdati = new DatiArrangiamenti();
                                    itemdati.IdArrangiamento = recordaddebito.IdArticolo;
                                    itemdati.Codice = recordaddebito.CodiceArticolo;
                                    itemdati.Descrizione = recordaddebito.DescrizArticolo;
                                    datiarrangiamenti.Add(itemdati);
                                }
                                itemdati.Presenze += 1;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// The year's figures of one facility, or of all of them when idstruttura is 0 ("TUTTE"):
        /// nights by board type, arrivals, stay lengths, open and empty days, free and half-price
        /// nights, revenue by department and tourist tax, from the bookings and the cash documents.
        /// </summary>
        public void CaricaDati(int idstruttura, int anno, ref DatiStudi dati, ref ObservableCollection<DatiArrangiamenti> datiarrangiamenti, ref ObservableCollection<DatiReparti> datireparti)
        {
            var datainizio = new DateTime(anno, 1, 1);
            var datafine = new DateTime(anno, 12, 31);
            // Id 0 is always left out. An idstruttura that matches no facility leaves the list
            // empty, and then every later query finds nothing.
            var strutture = listastrutture.Where(x => x.Id != 0 && (idstruttura == 0 || x.Id == idstruttura)).Select(x => x.Id).ToList();
            foreach (var id in strutture)
                CaricaPresenzeArrangiamento(id, anno, ref dati, ref datiarrangiamenti);
            // Days on which at least one counted guest stayed, used later to find open days with
            // no guests.
            var occupati = new HashSet<DateTime>();
            using (var context = new LibreriaDBContext())
            {
                // Same guest filter as CaricaPresenzeArrangiamento. A booking with no facility
                // becomes 0, which is never in the list, so it is excluded.
                var ospiti = context.prenotazionicomponenti.Where(c => c.prenotazionidettaglio.DataArrivo <= datafine
                    && c.prenotazionidettaglio.DataPartenza > datainizio
                    && strutture.Contains(c.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva ?? 0)
                    && c.swPresente != null
                    && c.prenotazionidettaglio.prenotazioni.Stato != "CA"
                    && c.prenotazionidettaglio.prenotazioni.Stato != "CC"
                    && c.prenotazionidettaglio.prenotazioni.Stato != "EA"
                    && c.schedeps.Count() != 0)
                    .Select(c => new
                    {
                        c.prenotazionidettaglio.DataArrivo,
                        c.prenotazionidettaglio.DataPartenza,
                        Arrangiamenti = c.prenotazionidettaglio.prenotazioniaddebiti.Where(a => a.articoli.htlTipoServizio == "A")
                            .Select(a => new { a.DataInizio, a.DataFine, a.Valore, a.swOmaggio, a.articoli.PrezzoVendita })
                    }).ToList();
                foreach (var ospite in ospiti)
                {
                    // Guests who arrived in an earlier year are not counted as arrivals, though
                    // their nights in this year are.
                    if (ospite.DataArrivo >= datainizio) dati.Arrivi += 1;
                    int notti = 0;
                    for (var g = ospite.DataArrivo; g < ospite.DataPartenza; g = g.AddDays(1))
                        if (g >= datainizio && g <= datafine) { occupati.Add(g); notti += 1; }
                    // The class depends on the whole stay but only this year's nights are added.
                    // Example: arrival Dec 30 of the year before, departure Jan 2, is a 3-day
                    // stay, so 1 night goes to PresenzeFinoA3GG.
                    if ((ospite.DataPartenza - ospite.DataArrivo).Days <= 3) dati.PresenzeFinoA3GG += notti;
                    else dati.PresenzeOltre3GG += notti;
                    foreach (var a in ospite.Arrangiamenti)
                    {
                        // Unlike CaricaPresenzeArrangiamento, a missing end here is always the day
                        // before departure, with no closing against a later charge.
                        var fine = a.DataFine ?? ospite.DataPartenza.AddDays(-1);
                        for (var g = a.DataInizio; g <= fine; g = g.AddDays(1))
                        {
                            if (g < datainizio || g > datafine) continue;
                            // A day is free when flagged free or charged 0; otherwise it is half
                            // price when the charge is at most half the list price. With a price
                            // of 80, a charge of 40 is half price and 41 is not.
                            if (a.swOmaggio == true || a.Valore == 0) dati.PresenzeGratuite += 1;
                            else if (a.PrezzoVendita > 0 && a.Valore <= a.PrezzoVendita / 2) dati.PresenzeScontate50 += 1;
                        }
                    }
                }
                // Only cash rows in this year, for the chosen facilities, with a department, whose
                // document is not flagged as cancelled (a null flag counts as not cancelled).
                var righe = context.cassadettaglio.Where(r => r.cassa.DataDocumento >= datainizio && r.cassa.DataDocumento <= datafine
                    && strutture.Contains(r.cassa.IdStrutturaRicettiva) && r.cassa.swAnnullato != true && r.IdReparto != null)
                    .Select(r => new { IdReparto = r.IdReparto.Value, r.reparti.Descrizione, r.IdServizi, Valore = r.Valore ?? 0 }).ToList();
                foreach (var r in righe)
                {
                    var reparto = datireparti.FirstOrDefault(x => x.IdReparto == r.IdReparto);
                    if (reparto == null) datireparti.Add(reparto = new DatiReparti { IdReparto = r.IdReparto, Descrizione = r.Descrizione });
                    reparto.Valore += r.Valore;
                    // Revenue is added to a board type only when the row's service matches a board
                    // type that already has nights in the collection.
                    var arrangiamento = datiarrangiamenti.FirstOrDefault(x => x.IdArrangiamento == r.IdServizi);
                    if (arrangiamento != null) arrangiamento.Valore += r.Valore;
                }
                // The ?? 0 covers a null sum when no document matches.
                dati.ImportoTassaSoggiorno = context.cassa.Where(c => c.DataDocumento >= datainizio && c.DataDocumento <= datafine
                    && strutture.Contains(c.IdStrutturaRicettiva) && c.swAnnullato != true).Sum(c => c.TassaSoggiorno) ?? 0;
            }
            // A day counts as closed only when every chosen facility is closed on it. With an
            // empty list, All is true for every day, so no day is open.
            ContaGiorni(anno, g => strutture.All(id => GiornoChiuso(id, g)), occupati, dati);
            CalcolaPercentuali(dati, datiarrangiamenti, datireparti);
        }

        /// <summary>
        /// Open days are the days of the year on which the facility is not closed; empty days are
        /// the open days on which no guest stayed.
        /// </summary>
        public static void ContaGiorni(int anno, Func<DateTime, bool> chiuso, ICollection<DateTime> occupati, DatiStudi dati)
        {
            dati.GiorniApertura = 0;
            dati.GiorniVuoti = 0;
            // Stops at the first day of the next year, so 365 or 366 days are tested. The two
            // counters are reset first, unlike the other figures.
            for (var g = new DateTime(anno, 1, 1); g.Year == anno; g = g.AddDays(1))
            {
                if (chiuso(g)) continue;
                dati.GiorniApertura += 1;
                if (!occupati.Contains(g)) dati.GiorniVuoti += 1;
            }
        }

        /// <summary>
        /// Total nights are those of the board types; the shares are percentages of them (and of
        /// the revenue), rounded to two decimals, 0 where the total is 0.
        /// </summary>
        public static void CalcolaPercentuali(DatiStudi dati, ObservableCollection<DatiArrangiamenti> datiarrangiamenti, ObservableCollection<DatiReparti> datireparti)
        {
            // The stay-length, free, discount and child shares are measured against board nights,
            // not against the nights counted from stays.
            dati.Presenze = datiarrangiamenti.Sum(x => x.Presenze);
            dati.TotaleRicavi = datireparti.Sum(x => x.Valore);
            dati.PercentualeFinoA3GG = Percentuale(dati.PresenzeFinoA3GG, dati.Presenze);
            dati.PercentualeOltre3GG = Percentuale(dati.PresenzeOltre3GG, dati.Presenze);
            dati.PercentualePresenzeGratuite = Percentuale(dati.PresenzeGratuite, dati.Presenze);
            dati.PercentualePresenzeScontate50 = Percentuale(dati.PresenzeScontate50, dati.Presenze);
            dati.PercentualePresenzeBambini = Percentuale(dati.PresenzeBambini, dati.Presenze);
            decimal ricaviarrangiamenti = datiarrangiamenti.Sum(x => x.Valore);
            foreach (var item in datiarrangiamenti)
            {
                item.PercentualePresenze = Percentuale(item.Presenze, dati.Presenze);
                item.PercentualeRicavi = Percentuale(item.Valore, ricaviarrangiamenti);
                // Average revenue per night, for example 500 over 3 nights gives 166.67.
                item.RicavoMedio = item.Presenze == 0 ? 0 : Math.Round(item.Valore / item.Presenze, 2);
            }
            foreach (var item in datireparti)
                item.Percentuale = Percentuale(item.Valore, dati.TotaleRicavi);
        }

        static decimal Percentuale(decimal parte, decimal totale)
        {
            // Math.Round with no mode rounds a midpoint to the even digit; 1 of 3 gives 33.33.
            return totale == 0 ? 0 : Math.Round(parte * 100 / totale, 2);
        }
        bool GiornoChiuso(int idstruttura, DateTime giorno)
        {
            bool g = false;
            // Closure bounds are inclusive. First throws for an Id missing from listastrutture,
            // but CaricaDati only passes Ids taken from it.
            var item = listastrutture.First(x => x.Id == idstruttura).ListaChiusure.FirstOrDefault(w => w.DataInizio <= giorno && w.DataFine >= giorno);
            if (item != null) g = true;
            return g;
        }
    }
}
