/*
 * Reads and updates hotel booking data through short-lived LibreriaDBContext instances, one per
 * method, so the methods share no state and can be called in any order. GetRates turns contract
 * seasons of a price list into one rate record per room type and bed count, with end dates taken
 * from the season start boundaries. The booking methods look up, cancel and check advance payments
 * by the channel-manager code, and AssegnaProgressivo hands out a booking number that is not
 * already in use.
 */
using ChannelManager.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Builds rates for the price list idlistino, keeping only room types listed in
        /// idtipologie; seasons starting after datafine are excluded by the query.
        /// </summary>
        internal ObservableCollection<RateTigerRate> GetRates(int idlistino, List<int> idtipologie, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<RateTigerRate> lista1 = new ObservableCollection<RateTigerRate>();

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                var query = (from date in DB.ctrhoteldate
                                 join stagioni in DB.ctrhotelstagioni on date.IdCtrHotelStagioni equals stagioni.Id
                                 where date.DataInizio <= datafine && date.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == idlistino
                                 select new
                                 {
                                     date,
                                     stagioni,
                                     listino = date.ctrhotelstagioni.ctrhotelriferimenti.ctrhotel.Descrizione,
                                     prezzi = from tip in stagioni.ctrhoteltipologie
                                              select new
                                              {
                                                  tipologia = tip.tipologierisorse.Codice,
                                                  idtipologia = tip.tipologierisorse.Id,
                                                  numeroletti = tip.tipologierisorse.NumeroLetti,
                                                  prezzo = tip.ctrhotelprezzi.FirstOrDefault()
                                              }
                                 });

                bool esci = false;

                // Boundaries come from a separate query over the stored start dates, so the
                // clamping done in the loop below does not change them.
                List<DateTime> data = query.Select(x => x.date.DataInizio).Distinct().ToList();
                // A boundary one day after datafine lets the latest season end on datafine. It
                // also makes sure every start has a later boundary, so the end lookup at the
                // bottom never falls back to DateTime.MinValue.
                if ((data.FirstOrDefault(x => x > datafine)) == DateTime.MinValue)
                    data.Add(datafine.AddDays(1));

                // Seasons are walked from the latest start backwards, so the first season that
                // starts before datainizio is the last one needed; bridator start is clamped to
                // datainizio and the next pass leaves the loop.
                foreach (var item in query.OrderByDescending(x => x.date.DataInizio))
                {
                    if (esci)
                        break;

                    if (esci == false)
                    {
                        // esci is set here but only checked on the next pass, so the clamped
                        // season is still processed.
                        if (item.date.DataInizio < datainizio)
                        {
                            item.date.DataInizio = datainizio;
                            esci = true;
                        }
                    }

                    foreach (int idtipol in idtipologie)
                    {
                        foreach (var itemtipol in item.prezzi.Where(x => x.idtipologia == idtipol))
                        {
                            // Rates are keyed by type code and bed count, so each pair gives one
                            // record. Its start and prices come from the latest-starting season
                            // that has the type, because seasons are walked in descending order.
                            RateTigerRate elem = lista1.FirstOrDefault(x => x.Tipologia == itemtipol.tipologia && x.NumeroLetti == itemtipol.numeroletti);

                            if (elem == null)
                            {
                                elem = new RateTigerRate();
                                elem.DataInizio = item.date.DataInizio;
                                elem.DataFine = item.date.DataInizio;
                                elem.Listino = item.listino;
                                elem.NumeroLetti = itemtipol.numeroletti;
                                elem.Tipologia = itemtipol.tipologia;
                                elem.Prezzo = itemtipol.prezzo.Prezzo1;
                                elem.Prezzo2 = itemtipol.prezzo.PrezzoDUS;
                                elem.Prezzo3 = itemtipol.prezzo.Prezzo2;
                                elem.Prezzo4 = itemtipol.prezzo.Prezzo3;
                                elem.Prezzo5 = itemtipol.prezzo.Prezzo4;
                                elem.Prezzo6 = itemtipol.prezzo.Prezzo5;
                                lista1.Add(elem);
                            }
                            else
                                elem.DataFine = item.date.DataInizio.AddDays(-1);
                        }
                    }
                }
                // A rate whose end is not after bridator start is given datafine here. The next loop
                // then sets every end from the boundaries.
                foreach (RateTigerRate item in lista1)
                {
                    if (item.DataFine <= item.DataInizio)
                        item.DataFine = datafine;
                }
                foreach (RateTigerRate item in lista1)
                {
                    // Each rate ends the day before the next boundary after bridator start. With
                    // seasons starting on day 1 and day 15 and datafine on day 30, the boundaries
                    // are 1, 15 and 31, so the rates cover days 1 to 14 and 15 to 30.
                    item.DataFine = (data.FirstOrDefault(x => x > item.DataInizio)).AddDays(-1);
                }
            }

            return lista1;
        }

        /// <summary>
        /// Returns true if at least one advance-payment row is linked to any booking whose
        /// channel-manager code matches; the code is not checked for uniqueness.
        /// </summary>
        public bool checkacconti(string codiceprenotazione)
        {
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                var conti = (from cassaacconti in DB.cassaacconti
                             join prenotazioni in DB.prenotazioni on cassaacconti.IdPrenotazione equals prenotazioni.Id
                             where prenotazioni.IdChannelManager == codiceprenotazione
                             select cassaacconti).FirstOrDefault();

                return (conti != null);
            }
        }

        /// <summary>
        /// Marks the first non-"CA" booking with this code as "CA" with reason "RC", unless its
        /// state is "CK". It returns true only when that change was saved.
        /// </summary>
        internal bool CancellaPrenotazione(string codiceprenotazione)
        {
            bool ret = false;
            int idpre = 0;

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                var prenotazione = DB.prenotazioni.Where(x => x.IdChannelManager == codiceprenotazione && x.Stato != "CA").FirstOrDefault();
                if (prenotazione != null)
                {
                    if (prenotazione.Stato != "CA" && prenotazione.Stato != "CK")
                    {
                        prenotazione.Stato = "CA";
                        prenotazione.TipoMotivoCancellazione = "RC";
                        prenotazione.MotivoCancellazione = "RECESSO CLIENTE";
                        idpre = prenotazione.Id;
                        DB.SaveChanges();
                        ret = true;
                    }
                }
            }

            // The history is written after the context is disposed and only when the state
            // changed, passing the id captured before disposal.
            if (ret)
                SalvaStorico(idpre, true);

            return ret;
        }

        /// <summary>
        /// Returns only Id and Progressivo of the first booking with this code not in state "CA",
        /// or null when none exists.
        /// </summary>
        internal Model.Prenotazioni GetPrenotazione(string codiceprenotazione)
        {
            Model.Prenotazioni ret = null;

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                var prenotazione = DB.prenotazioni.Where(x => x.IdChannelManager == codiceprenotazione && x.Stato != "CA").FirstOrDefault();
                if (prenotazione != null)
                {
                    ret = new Model.Prenotazioni();
                    ret.Progressivo = prenotazione.Progressivo;
                    ret.Id = prenotazione.Id;
                }
            }
            return ret;
        }

        /// <summary>
        /// Takes the next "PRENOT" number and, if a booking already has it, moves up to the first
        /// free number and stores that number back.
        /// </summary>
        internal int AssegnaProgressivo()
        {
            int progressivo = Libreria.Varie.GetNumerazione("PRENOT", 0, 0, 0, 0, "", true);

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                prenotazioni pre = DB.prenotazioni.FirstOrDefault(x => x.Progressivo == progressivo);
                if (pre != null)
                {
                    // Only bookings above the taken number are loaded, sorted, so the search below
                    // runs in memory.
                    ObservableCollection<prenotazioni> lip = new ObservableCollection<prenotazioni>(DB.prenotazioni.Where(x => x.Progressivo > progressivo).OrderBy(o => o.Progressivo).ToList());

                    int aa = progressivo;
                    progressivo = aa + 1;
                    // Steps up one at a time until no loaded booking holds the number. With 100,
                    // 101 and 102 taken and 103 free, progressivo goes 101, then 102, then 103,
                    // and 103 is returned.
                    for (; lip.FirstOrDefault(x => x.Progressivo == progressivo) != null; progressivo = aa + 1)
                        aa = progressivo;

                    // Stored only when a clash was found; otherwise GetNumerazione's value is
                    // returned as is.
                    Libreria.Varie.PutNumerazione("PRENOT", 0, 0, 0, 0, "", progressivo);
                }
            }

            return progressivo;
        }

        /// <summary>
        /// Returns the id of the first department with TipoProduzione 1, or 0 when there is none.
        /// </summary>
        internal int GetIdRepartoSoggiorno()
        {
            int ret = 0;

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                reparti reparto = DB.reparti.FirstOrDefault(x => x.TipoProduzione == 1);
                if (reparto != null)
                {
                    ret = reparto.Id;
                }
            }
            return ret;
        }
    }
}
