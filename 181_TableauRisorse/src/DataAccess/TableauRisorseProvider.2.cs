/*
 * Computes one day's occupancy for every table (charge point) of a hall from its resource bookings
 * and builds a multi-line tooltip for each table. Bookings are loaded in a single query and
 * matched to tables by charge point id, so one table can gather several bookings in its tooltip.
 * The bookings can be filtered by meal and time window. When asked, it then reads the day's room
 * data from the guest-ledger provider and seats in-house guests who have that meal and no assigned
 * table on tables that are still free. All changes are made to objects of the hall that is passed
 * in.
 */
using TableauRisorse.Model;
using System;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria.Model;
using Libreria.DataContext;
using LibreriaStampe.DTO;

using Microsoft.Win32.SafeHandles;
using Start.DataAccess;
using Libreria;
using Start.DataAccess.ModelloADataAccess.Stampe;
using LibreriaStampe.ModelloARis.Dto;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using LibroScarico.DataAccess;
using LibroScarico.Model;

namespace TableauRisorse.DataAccess
{
    public partial class TableauRisorseProvider
    {
        /// <summary>
        /// Marks every table of the hall as free, partly taken or taken for one day and builds bridator
        /// tooltip; when swcaricaospiti is set and a meal is given, in-house guests with that meal
        /// are then placed on free tables. Returns the same hall object it was given, updated in
        /// place.
        /// </summary>
        internal Risorse CaricaDati(Risorse salaCorrente, DateTime datalavoro, TimeSpan?orainizio,TimeSpan? orafine,string pasto,bool swcaricaospiti)
        {
            // Supplies the hotel's current working date, which is later compared with datalavoro
            // to set the check-in flag.
            Obvitix dgh = VarieHotel.GetObviTix();
            // One second is taken off the window end so that a booking starting exactly at the end
            // does not count as overlapping. For example, 12:00–14:00 becomes 12:00–13:59:59, so a
            // booking that starts at 14:00 fails the overlap test below.
            if (orafine != null) orafine = ((TimeSpan)orafine).Subtract(new TimeSpan(0, 0, 1));

            var datalavoro1 = datalavoro;
            using (LibreriaDBContext contextCamere = new LibreriaDBContext())
            {
                // Loads every booking of this hall whose date range contains the working day and
                // whose parent booking state is not "CA", ordered by start date. Each one carries
                // its detail, booking, customer, guests with their cards, and the code of a
                // "C"-type resource valid that day, if there is one. Tooltip lines therefore
                // follow start-date order.
                var result1 = contextCamere.prenotazionirisorse.Where(Tpr => Tpr.IdRisorsa == salaCorrente.Id &&
                Tpr.DataInizio <= datalavoro1 && Tpr.DataFine >= datalavoro1 && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CA").OrderBy(Tpr => Tpr.DataInizio).Select(Tpr => new
                {
                    prerisorsa = Tpr,
                    dettaglio = Tpr.prenotazionidettaglio,
                    prenotazione = Tpr.prenotazionidettaglio.prenotazioni,
                    anagrafica = Tpr.prenotazionidettaglio.prenotazioni.anagrafica,
                    camera = Tpr.prenotazionidettaglio.prenotazionirisorse.FirstOrDefault(x => x.risorse.tipologierisorse.Tipo == "C" && (x.DataInizio == null || x.DataInizio <= datalavoro1) && (x.DataFine == null || x.DataFine >= datalavoro1)).risorse.Codice,
                    componenti = Tpr.prenotazionidettaglio.prenotazionicomponenti.Select(Tpc => new
                    {
                        componente = Tpc,
                        carte = Tpc.carteaddebito
                    })

                }).ToList();


                

                // Each table is reset to free with an empty tooltip before bookings are applied.
                // The arrival, departure and card fields are not reset here.
                foreach (Puntiaddebito pda in salaCorrente.ListaPuntiAddebito)
                {
                    pda.TestoTooltip = string.Empty;

                    pda.Stato = StatoOggetto.Libero;
                    //tutte le prenotazioni per la sala in oggetto
                    var listapdai = result1.Where(x => x.prerisorsa.IdPuntiAddebito == pda.Id);
                    // A table can have several bookings on the same day, and each one that passes
                    // the filters changes its state and tooltip.
                    foreach (var prepdai in listapdai)
                    {
                        // A booking for a different meal is hidden. When both window times are
                        // non-zero and the end is after the start, a booking with a start time is
                        // hidden unless its times overlap the window. Bookings without a start
                        // time always pass the time filter.
                        var written = true;
                        if (!string.IsNullOrEmpty(pasto) && prepdai.prerisorsa.Pasto != pasto) written = false;
                        if (!(orainizio).IsNullOrZero() && !(orafine).IsNullOrZero())
                        {
                            if (orafine > orainizio)
                            {
                                if (!prepdai.prerisorsa.OraInizio.IsNullOrZero())
                                {
                                    if (!(prepdai.prerisorsa.OraInizio <= orafine && prepdai.prerisorsa.OraFine >= orainizio)) written = false;
                                }
                            }
                        }
                        if (written)
                        {
                            // A booking that starts on the working day flags an arrival. It flags
                            // a check-in only when that day is also the hotel's current working
                            // date.
                            if (prepdai.prerisorsa.DataInizio == datalavoro)
                            {
                                pda.swArrivo = true;
                                if (datalavoro == dgh.DataLavoro) pda.swCheckIn = true;
                            }
                            if (prepdai.prerisorsa.DataFine == datalavoro)
                            {
                                pda.swPartenza = true;
                            }
                            // These counts are overwritten by each shown booking, so with several
                            // bookings the last one in start-date order wins.
                            pda.NumeroCarte = prepdai.componenti.Sum(x => x.carte.Count());
                            pda.NumeroCarteAttive = prepdai.componenti.Sum(x => x.carte.Where(z => z.Stato == "A").Count());
                            
                            // Any shown booking makes a free table at least partly taken. The
                            // rules below can raise it to taken or, for a departing room, set it
                            // back to free.
                            if (pda.Stato == StatoOggetto.Libero) pda.Stato = StatoOggetto.ParzialmenteOccupato;
                            if (!string.IsNullOrEmpty(prepdai.camera))
                            {

                                // For a room booking that ends on the stay's departure day, when
                                // that day is the working day, the table is partly taken if any
                                // guest is flagged present and free otherwise. This can replace a
                                // taken state set by an earlier booking.
                                if (prepdai.dettaglio.DataPartenza == prepdai.prerisorsa.DataFine && datalavoro == prepdai.dettaglio.DataPartenza)
                                {
                                    pda.Stato = StatoOggetto.ParzialmenteOccupato;
                                    if (prepdai.componenti.FirstOrDefault(x => x.componente.swPresente == true) == null) pda.Stato = StatoOggetto.Libero;
                                }
                                else
                                {
                                    // Only all-day bookings, with neither start nor end time, make
                                    // the table fully taken. Timed bookings leave it partly taken.
                                    if ((prepdai.prerisorsa.OraInizio).IsNullOrZero() && (prepdai.prerisorsa.OraFine).IsNullOrZero()) pda.Stato = StatoOggetto.Occupato;
                                }
                            }
                            else
                            {
                                if ((prepdai.prerisorsa.OraInizio).IsNullOrZero() && (prepdai.prerisorsa.OraFine).IsNullOrZero()) pda.Stato = StatoOggetto.Occupato;
                            }
                            // Each later booking starts on a new tooltip line.
                            if (!string.IsNullOrEmpty(pda.TestoTooltip))  pda.TestoTooltip += Environment.NewLine;

                            pda.TestoTooltip += prepdai.prenotazione.Descrizione;

                            pda.TestoTooltip += " " + ((DateTime)prepdai.prerisorsa.DataInizio).ToShortDateString();
                            pda.TestoTooltip += " " + ((DateTime)prepdai.prerisorsa.DataFine).ToShortDateString();
                            // Substring(0,5) keeps hours and minutes of the time text, e.g.
                            // "19:30:00" gives "19:30".
                            if (!prepdai.prerisorsa.OraInizio.IsNullOrZero()) pda.TestoTooltip += " Dalle " + (prepdai.prerisorsa.OraInizio).ToString().Substring(0,5);
                            if (!prepdai.prerisorsa.OraFine.IsNullOrZero()) pda.TestoTooltip += " Alle " + (prepdai.prerisorsa.OraFine).ToString().Substring(0,5);


                            // Only the meal codes "L" and "D" add a label. Any other code adds
                            // nothing.
                            switch (prepdai.prerisorsa.Pasto)
                            {
                                case "L":
                                    pda.TestoTooltip += " (LUNCH)";
                                    break;
                                case "D":
                                    pda.TestoTooltip += " (DINNER)";
                                    break;
                            }
                            if (!prepdai.prerisorsa.NumeroOspiti.IsNullOrZero())
                            {
                                pda.TestoTooltip += " " + prepdai.prerisorsa.NumeroOspiti + "pax";
                                if (!prepdai.prerisorsa.NumeroAdulti.IsNullOrZero() || !prepdai.prerisorsa.NumeroBambini.IsNullOrZero())
                                {
                                    // The adults+children split is shown only when there are
                                    // children or the adults differ from the total. For example, 4
                                    // guests with 2 adults and 2 children gives "4pax(2+2)", while
                                    // 4 guests who are all adults gives just "4pax".
                                    if (!prepdai.prerisorsa.NumeroBambini.IsNullOrZero() || prepdai.prerisorsa.NumeroAdulti != prepdai.prerisorsa.NumeroOspiti)
                                    {
                                        pda.TestoTooltip += "(" + FunzioniNumeriche.ToInt(prepdai.prerisorsa.NumeroAdulti).ToString() + "+" + FunzioniNumeriche.ToInt(prepdai.prerisorsa.NumeroBambini).ToString() + ")";
                                    }
                                }
                            }
                            if (!string.IsNullOrEmpty(prepdai.prenotazione.NoteRistorante))
                            {
                                pda.TestoTooltip += Environment.NewLine + prepdai.prenotazione.NoteRistorante;

                            }
                            if (!string.IsNullOrEmpty(prepdai.camera))
                            {
                                pda.TestoTooltip += Environment.NewLine + "CAMERA: " + prepdai.camera;
                            }


                        }
                    }
                }



                //Leggo ora da PMS
                if (swcaricaospiti && !string.IsNullOrEmpty(pasto))
                {


                    // Computes the day's data for this hall's structure on the working date. The
                    // call below then returns the per-room list through the ref parameter la.
                    LibroScaricoProvider prov = new LibroScaricoProvider();                    
                    prov.CalcolaDati("G",salaCorrente.IdStrutturaRicettiva,null,datalavoro,false,false,false,true,false,false,null);

                    ObservableCollection<LibroScarico.Model.DatoGiornaliero> la = null; 
                    ObservableCollection<DatoGiornalieroSala> las = null;
                    prov.GetDatiGiornalieri(ref la, ref las, false, false, false, false);

                    foreach (var cam in la)
                    {
                        // swok marks a room that has guests for the requested meal. For example,
                        // with pasto "D" and cam.Dinner 3, the room is taken with pax 3.
                        bool swok = false;
                        int pax = 0;
                        if (pasto == "L" && cam.Lunch != 0)
                        {
                            swok = true; pax = cam.Lunch;
                        }
                        if (pasto == "D" && cam.Dinner != 0)
                        {
                            swok = true;
                            pax = cam.Dinner;
                        }
                        if (swok)
                        {
                            // Only guests without assigned tables are placed. Each one takes the
                            // first free "T"-type table, which then becomes taken, so the next
                            // guest gets a different table. Guests beyond the number of free
                            // tables are not placed.
                            if (string.IsNullOrEmpty(cam.Tavoli))
                            {
                                //Cerco punto addebito
                                var pda = salaCorrente.ListaPuntiAddebito.Where(x => x.TipiPuntiAddebiti.Tipo == "T").Where(x => x.Stato == StatoOggetto.Libero).FirstOrDefault();
                                if (pda == null)
                                {
                                    Console.WriteLine("Ci passo");
                                }
                                else
                                {
                                    // The table description and tooltip are replaced, not appended
                                    // to, with the guest name, pax count and room.
                                    pda.Descrizione = cam.Ospite + " Pax: " + pax + " Camera: " + cam.Camera;
                                    pda.TestoTooltip = pda.Descrizione;
                                    pda.Stato = StatoOggetto.Occupato;
                                }
                            }
                        }
                    }
                }


            }






            // Returns the same hall instance it was given, with its charge points updated.
            return salaCorrente;
        }
    }
}
