/*
 * Builds the printable room-status list for one property on one date, as an ObservableCollection
 * of Model.SituazioneCamere rows. A single EF Core query selects the property's rooms of type "C"
 * that are valid on the date. For each room it projects five things: the bookings present that
 * day, the first booking starting on or after it, the next later arrival, any CC-state row
 * covering it, and the latest booking already begun. The loops then flatten that projection into
 * one row per guest or, when either box flag is set, into one row per room with a guest count.
 * With swVuota set, booking data is skipped and only room rows are produced.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace SituazioneCamere.DataAccess
{
    /// <summary>
    /// Holds no state. Every call opens and disposes its own LibreriaDBContext, so calls never
    /// share a context or its tracked entities.
    /// </summary>
    public class SituazioneCamereProvider
    {
        /// <summary>
        /// idstruttura selects the property, and datafiltro is compared directly with stored dates,
        /// so any time part it carries takes part in every comparison. swCaselle and swCaselleA3
        /// both switch to the per-room layout. swVuota suppresses all booking data.
        /// swPreparazioneCamera only adds the preparation note, and only in the per-room layout
        /// with bookings loaded.
        /// </summary>
        internal ObservableCollection<Model.SituazioneCamere> GetDatiStampa(int idstruttura, DateTime datafiltro, bool swCaselle, bool swCaselleA3, bool swVuota, bool swPreparazioneCamera)
        {

            // nr is true when either box flag is set. Within this method the two flags therefore
            // yield identical rows.
            Boolean nr = swCaselle;
            if (swCaselleA3 == true)
                nr = true;


            // Rows are appended in room order (Ordine, then Codice). In the per-guest layout, a
            // room's guest rows follow one another before the next room starts.
            ObservableCollection<Model.SituazioneCamere> Dati = new ObservableCollection<Model.SituazioneCamere>();
            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                // The per-room projection carries several correlated subqueries for each room, so
                // the command timeout for this context is raised to 300 seconds.
                Conn.Database.SetCommandTimeout(300);
                // Both branches filter and order rooms identically, and only this branch loads
                // booking data. The query below is deferred until the chosen foreach loop
                // enumerates it, so it runs once per call.
                if (swVuota == false)
                {
                    // A room qualifies when it belongs to the property, is valid on the date with
                    // open-ended bounds allowed, and bridator type is "C".
                    var bookings = (from Tcamere in Conn.risorse
                                    where
                                      (Tcamere.IdStrutturaRicettiva == idstruttura) &&
                                      (Tcamere.DataInizio == null || Tcamere.DataInizio <= datafiltro) &&
                                      (Tcamere.DataFine == null || Tcamere.DataFine >= datafiltro) &&
                                      Tcamere.tipologierisorse.Tipo == "C"

                                    orderby Tcamere.Ordine, Tcamere.Codice
                                    select new
                                    {
                                        // Each room row bundles the room, bridator type and five
                                        // booking views, all evaluated against datafiltro.
                                        camera = Tcamere,

                                        tipologia = Tcamere.tipologierisorse,

                                        prenotazionipresenti = Tcamere.prenotazionirisorse
                                                                .Where(x => (x.DataInizio == null && x.prenotazionidettaglio.DataArrivo <= datafiltro ||
                                                                             x.DataInizio != null && x.DataInizio <= datafiltro) &&
                                                                            (x.DataFine == null && x.prenotazionidettaglio.DataPartenza.AddDays(-1) >= datafiltro ||
                                                                             x.DataFine != null && x.DataFine >= datafiltro) &&
                                                                            x.prenotazionidettaglio.prenotazioni.Stato != "CC" &&
                                                                            x.prenotazionidettaglio.prenotazioni.Stato != "CA" &&
                                                                            x.prenotazionidettaglio.prenotazioni.Stato != "LA")
                                                                .Select(Trisorse => new
                                                                {
                                                                    prerisorse = Trisorse,
                                                                    dettaglio = Trisorse.prenotazionidettaglio,
                                                                    prenotazione = Trisorse.prenotazionidettaglio.prenotazioni,
                                                                    clifor = Trisorse.prenotazionidettaglio.prenotazioni.clifor,
                                                                    descrizioneclifor = Trisorse.prenotazionidettaglio.prenotazioni.clifor.anagrafica.RagionprineVane,
                                                                    componenti = (from Tcomponenti in Trisorse.prenotazionicomponentirisorse.Select(x => x.prenotazionicomponenti)
                                                                                  where Tcomponenti.swPresente == true
                                                                                  orderby Tcomponenti.Id
                                                                                  select new
                                                                                  {
                                                                                      // Components are reached from this booking resource
                                                                                      // through its link rows, kept only when flagged
                                                                                      // present, and ordered by Id, so the lowest Id is
                                                                                      // the guest shown first. Their dates, progressive
                                                                                      // and customer come from each component's own
                                                                                      // booking detail. arrangiamento takes the article
                                                                                      // code of the latest charge of service type "A" in
                                                                                      // the resource's booking detail that starts on or
                                                                                      // before datafiltro; charges starting later are
                                                                                      // ignored.
                                                                                      componente = Tcomponenti,
                                                                                      anagrafica = Tcomponenti.anagrafica,
                                                                                      dataarrivo = Tcomponenti.prenotazionidettaglio.DataArrivo,
                                                                                      datapartenza = Tcomponenti.prenotazionidettaglio.DataPartenza,
                                                                                      progressivo = Tcomponenti.prenotazionidettaglio.prenotazioni.Progressivo,
                                                                                      descrizione = Tcomponenti.prenotazionidettaglio.prenotazioni.Descrizione,
                                                                                      clifor = Tcomponenti.prenotazionidettaglio.prenotazioni.clifor,
                                                                                      descrizioneclifor = Tcomponenti.prenotazionidettaglio.prenotazioni.clifor.anagrafica.RagionprineVane,
                                                                                      arrangiamento = (from x in Trisorse.prenotazionidettaglio.prenotazioniaddebiti
                                                                                                       where x.DataInizio <= datafiltro && (x.articoli.htlTipoServizio == "A")
                                                                                                       orderby x.DataInizio descending
                                                                                                       select x).FirstOrDefault().articoli.Codice,
                                                                                  })
                                                                }),

                                        prenotazioni = (from Tprerisorse in Tcamere.prenotazionirisorse
                                                        where Tprerisorse.IdRisorsa == Tcamere.Id &&
                                                        (Tprerisorse.prenotazionidettaglio.DataArrivo >= datafiltro ||
                                                         Tprerisorse.DataInizio != null && Tprerisorse.DataInizio >= datafiltro) &&
                                                        Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "LA" &&
                                                        Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "CA" &&
                                                        Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "CC"
                                                        orderby Tprerisorse.prenotazionidettaglio.DataArrivo
                                                        select new
                                                        {
                                                            // This view is the first booking by arrival that
                                                            // either arrives on or after datafiltro or has a
                                                            // resource start on or after it, skipping states LA,
                                                            // CA and CC. A resource end is an inclusive last
                                                            // night, so one day is added to turn it into a
                                                            // departure. For example, a DataFine of the 12th
                                                            // yields a datafine of the 13th, which matches a
                                                            // detail with DataPartenza on the 13th.
                                                            datainizio = Tprerisorse.DataInizio != null ? Tprerisorse.DataInizio : Tprerisorse.prenotazionidettaglio.DataArrivo,
                                                            datafine = Tprerisorse.DataFine != null ? ((DateTime)Tprerisorse.DataFine).AddDays(1) : Tprerisorse.prenotazionidettaglio.DataPartenza,
                                                            prenotazione = Tprerisorse.prenotazionidettaglio.prenotazioni,
                                                            codiceclifor = Tprerisorse.prenotazionidettaglio.prenotazioni.clifor != null ? Tprerisorse.prenotazionidettaglio.prenotazioni.clifor.Codice : 0,
                                                            descrizioneclifor = Tprerisorse.prenotazionidettaglio.prenotazioni.clifor != null ? Tprerisorse.prenotazionidettaglio.prenotazioni.clifor.anagrafica.RagionprineVane : string.Empty,
                                                            arrangiamento = (from x in Tprerisorse.prenotazionidettaglio.prenotazioniaddebiti
                                                                             where x.DataInizio <= datafiltro && (x.articoli.htlTipoServizio == "A")
                                                                             orderby x.DataInizio descending
                                                                             select x).FirstOrDefault().articoli.Codice,



                                                        }).FirstOrDefault(),
                                        prossimoarrivo = (from Tprerisorse in Tcamere.prenotazionirisorse
                                                          where Tprerisorse.IdRisorsa == Tcamere.Id &&
                                                          Tprerisorse.prenotazionidettaglio.DataArrivo > datafiltro &&
                                                          (Tprerisorse.prenotazionidettaglio.DataArrivo >= datafiltro ||
                                                           Tprerisorse.DataInizio != null && Tprerisorse.DataInizio >= datafiltro) &&
                                                          Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "LA" &&
                                                          Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "CA" &&
                                                          Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "CC"
                                                          orderby Tprerisorse.prenotazionidettaglio.DataArrivo
                                                          select new
                                                          {
                                                              // Same shape as the view above, except that the
                                                              // detail's arrival must be strictly after
                                                              // datafiltro. A booking arriving on the date itself
                                                              // is therefore not a next arrival. Only datainizio
                                                              // of this view is read later.
                                                              datainizio = Tprerisorse.DataInizio != null ? Tprerisorse.DataInizio : Tprerisorse.prenotazionidettaglio.DataArrivo,
                                                              datafine = Tprerisorse.DataFine != null ? ((DateTime)Tprerisorse.DataFine).AddDays(1) : Tprerisorse.prenotazionidettaglio.DataPartenza,
                                                              prenotazione = Tprerisorse.prenotazionidettaglio.prenotazioni,
                                                              codiceclifor = Tprerisorse.prenotazionidettaglio.prenotazioni.clifor != null ? Tprerisorse.prenotazionidettaglio.prenotazioni.clifor.Codice : 0,
                                                              descrizioneclifor = Tprerisorse.prenotazionidettaglio.prenotazioni.clifor != null ? Tprerisorse.prenotazionidettaglio.prenotazioni.clifor.anagrafica.RagionprineVane : string.Empty,
                                                              arrangiamento = (from x in Tprerisorse.prenotazionidettaglio.prenotazioniaddebiti
                                                                               where x.DataInizio <= datafiltro && (x.articoli.htlTipoServizio == "A")
                                                                               orderby x.DataInizio descending
                                                                               select x).FirstOrDefault().articoli.Codice,

                                                          }).FirstOrDefault(),
                                        chiusure = (from Tprerisorse in Tcamere.prenotazionirisorse
                                                    where Tprerisorse.prenotazionidettaglio.prenotazioni.Stato == "CC"
                                                        && Tprerisorse.IdRisorsa == Tcamere.Id
                                                        && Tprerisorse.DataInizio <= datafiltro
                                                        && Tprerisorse.DataFine >= datafiltro

                                                    select new
                                                    {
                                                        // A closure covers the date inclusively at both ends
                                                        // and bridator housekeeping note becomes the text shown
                                                        // in the guest column.
                                                        datainizio = Tprerisorse.DataInizio,
                                                        datafine = Tprerisorse.DataFine,
                                                        descrizione = Tprerisorse.NoteGovernante,
                                                    }).FirstOrDefault(),
                                        ultimaprenotazione = (from Tprerisorse in Tcamere.prenotazionirisorse
                                                              where Tprerisorse.IdRisorsa == Tcamere.Id &&
                                                              (Tprerisorse.prenotazionidettaglio.DataArrivo <= datafiltro ||
                                                               Tprerisorse.DataInizio != null && Tprerisorse.DataInizio <= datafiltro) &&
                                                              Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "LA" &&
                                                              Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "CA" &&
                                                              Tprerisorse.prenotazionidettaglio.prenotazioni.Stato != "CC"
                                                              orderby Tprerisorse.prenotazionidettaglio.DataArrivo descending
                                                              select new
                                                              {
                                                                  // This is the booking with the latest arrival that
                                                                  // started on or before datafiltro, in a state other
                                                                  // than LA, CA and CC. It may already have departed.
                                                                  // It only feeds the room preparation note, and the
                                                                  // resource's own annotation is preferred over the
                                                                  // booking's.
                                                                  datainizio = Tprerisorse.DataInizio != null ? Tprerisorse.DataInizio : Tprerisorse.prenotazionidettaglio.DataArrivo,
                                                                  datafine = Tprerisorse.DataFine != null ? ((DateTime)Tprerisorse.DataFine).AddDays(1) : Tprerisorse.prenotazionidettaglio.DataPartenza,
                                                                  prenotazione = Tprerisorse.prenotazionidettaglio.prenotazioni,
                                                                  PreparazioneCamera = Tprerisorse.annotazioni.Descrizione,
                                                                  PreparazioneCameraPrenotazione = Tprerisorse.prenotazionidettaglio.prenotazioni.annotazioni.Descrizione,
                                                              }).FirstOrDefault(),
                                    });

                    // One row per guest: every present component, or every counted guest when no
                    // components exist, gets bridator own row.
                    if (nr == false)
                        foreach (var prenotazioni in bookings)
                        {
                            // Per-guest layout. S starts as the room's first row, which is the
                            // only row carrying the room code; the fields set before the guest
                            // loop stay on this first row.
                            Model.SituazioneCamere S = new Model.SituazioneCamere();
                            S.Camera = prenotazioni.camera.Codice;
                            // When a booking starts on or after the date, its description,
                            // progressive, customer code and period are placed on the room's first
                            // row as the booked-ahead information.
                            if (prenotazioni.prenotazioni != null)
                            {
                                S.Prenotato = prenotazioni.prenotazioni.prenotazione.Descrizione;
                                S.ProgressivoPrenotazione = prenotazioni.prenotazioni.prenotazione.Progressivo;
                                S.CodiceCliforPrenotazione = prenotazioni.prenotazioni.codiceclifor;
                                S.DataArrivoPrenotazione = prenotazioni.prenotazioni.datainizio.Value;
                                S.DataPartenzaPrenotazione = prenotazioni.prenotazioni.datafine;
                            }
                            // swAggiunto records whether any guest row was added for this room. If
                            // none was, S is added on its own at the end, so every room appears at
                            // least once.
                            bool swAggiunto = false;
                            // A CC-state row covering the date puts its housekeeping note in
                            // Ospite along with its period. A guest row built on this same S then
                            // overwrites the dates and, except for a component without anagrafica,
                            // the text as well.
                            if (prenotazioni.chiusure != null)
                            {
                                S.DataArrivo = prenotazioni.chiusure.datainizio;
                                S.DataPartenza = prenotazioni.chiusure.datafine;
                                S.Ospite = prenotazioni.chiusure.descrizione;
                            }
                            // A resource counts as present when its start (or the detail arrival
                            // if it has none) is on or before datafiltro, and its end (or the day
                            // before the detail departure) is on or after it. Example: an arrival
                            // on the 10th with departure on the 13th is present on the 10th, 11th
                            // and 12th, but not on the 13th. States CC, CA and LA are excluded.
                            foreach (var preprenotazioni in prenotazioni.prenotazionipresenti)
                            {
                                // Present components drive the rows. Without any, the guest count
                                // stored on the resource decides how many rows carry the booking
                                // description.
                                if (preprenotazioni.componenti.Count() != 0)
                                {
                                    foreach (var componenti in preprenotazioni.componenti)
                                    {
                                        // On the room's first row, Ospite may still hold the CC
                                        // note, which stays there when the component has no
                                        // anagrafica. Later rows are fresh objects, so their
                                        // Ospite stays empty in that case.
                                        if (componenti.anagrafica != null)
                                            S.Ospite = componenti.anagrafica.RagionprineVane;
                                        S.DataArrivo = componenti.dataarrivo;
                                        S.DataPartenza = componenti.datapartenza;
                                        // Only the room's first row has Camera set, so the
                                        // customer code and progressive appear once per room.
                                        // Example: three present components give three rows. The
                                        // first shows room, customer and progressive; the other
                                        // two show only name and dates.
                                        if (!string.IsNullOrEmpty(S.Camera))
                                        {
                                            if (componenti.clifor != null)
                                                S.CodiceClifor = componenti.clifor.Codice;
                                            S.Progressivo = componenti.progressivo;
                                        }
                                        // S is added and then replaced with a fresh instance, so
                                        // each row is a separate object and the next one starts
                                        // with no room code.
                                        Dati.Add(S);
                                        swAggiunto = true;
                                        S = new Model.SituazioneCamere();
                                    }
                                }
                                else
                                {
                                    // A NumeroOspiti of zero or less produces no rows for this
                                    // booking, leaving swAggiunto as it was.
                                    for (int i = 0; i < preprenotazioni.prerisorse.NumeroOspiti; i++)
                                    {
                                        S.Ospite = preprenotazioni.prenotazione.Descrizione;
                                        S.DataArrivo = preprenotazioni.dettaglio.DataArrivo;
                                        S.DataPartenza = preprenotazioni.dettaglio.DataPartenza;
                                        if (!string.IsNullOrEmpty(S.Camera))
                                        {
                                            // The customer code is read only when the booking has
                                            // an IdClifor. A booking without a customer leaves
                                            // CodiceClifor unset.
                                            if (preprenotazioni.prenotazione.IdClifor != null)
                                                S.CodiceClifor = preprenotazioni.clifor.Codice;
                                            S.Progressivo = preprenotazioni.prenotazione.Progressivo;
                                        }
                                        Dati.Add(S);
                                        swAggiunto = true;
                                        S = new Model.SituazioneCamere();
                                    }
                                }

                            }
                            // A room with no present guests, or whose present bookings produce no
                            // rows, still gets its single row carrying any booked-ahead and CC
                            // data.
                            if (swAggiunto == false)
                                Dati.Add(S);


                        }
                    else
                        foreach (var prenotazioni in bookings)
                        {
                            // Per-room layout: exactly one row per room. Guest fields are filled
                            // from the first qualifying guest, NumeroOspiti sums the guests, and
                            // the CC, next-arrival and preparation data is applied on top.
                            Model.SituazioneCamere S = new Model.SituazioneCamere();
                            S.Camera = prenotazioni.camera.Codice;
                            S.Tipologia = prenotazioni.tipologia.Codice;
                            S.Ordine = prenotazioni.camera.Ordine;
                            // When InfoGlobali.LicenzaUso equals "84", a room with a non-empty
                            // description shows that description in place of the type code. An
                            // empty description keeps the type code.
                            if (InfoGlobali.LicenzaUso == "84")
                                if (!string.IsNullOrEmpty(prenotazioni.camera.Descrizione))
                                    S.Tipologia = prenotazioni.camera.Descrizione;

                            // Only rooms with at least one present booking get guest data. Other
                            // rooms keep just the room fields, plus any CC and next-arrival data
                            // set below.
                            if (prenotazioni.prenotazionipresenti.Count() != 0)
                            {
                                // The count is rebuilt from the present bookings below, starting
                                // from zero for this room.
                                S.NumeroOspiti = 0;
                                // swRiempito stays true until the first guest has been copied.
                                // Later guests and bookings only affect NumeroOspiti.
                                bool swRiempito = true;
                                foreach (var prenotazionipresenti in prenotazioni.prenotazionipresenti)
                                {
                                    // Only components linked to a customer through their booking
                                    // are counted or shown here. If none qualify, the booking
                                    // falls back to the guest number stored on the resource.
                                    if (prenotazionipresenti.componenti.Where(x => x.clifor != null).Count() != 0)
                                    {
                                        foreach (var componenti in prenotazionipresenti.componenti.Where(x => x.clifor != null))
                                        {

                                            // Each qualifying component adds one guest, including
                                            // after the guest fields have already been filled.
                                            S.NumeroOspiti++;
                                            if (swRiempito)
                                            {



                                                // The component's own registry name is preferred.
                                                // Without one, the booking description is used
                                                // instead.
                                                if (componenti.anagrafica != null)
                                                    S.Ospite = componenti.anagrafica.RagionprineVane;
                                                else
                                                    S.Ospite = componenti.descrizione;
                                                S.DataArrivo = componenti.dataarrivo;
                                                S.DataPartenza = componenti.datapartenza;
                                                // Arrangiamento here comes from the charges of the
                                                // resource's own booking detail, as resolved in the
                                                // component projection.
                                                S.Arrangiamento = componenti.arrangiamento;
                                                if (!string.IsNullOrEmpty(S.Camera))
                                                {
                                                    if (componenti.clifor != null)
                                                    {
                                                        S.CodiceClifor = componenti.clifor.Codice;
                                                        S.DescrizioneClifor = componenti.descrizioneclifor;
                                                    }
                                                    S.Progressivo = componenti.progressivo;
                                                }
                                                swRiempito = false;

                                            }

                                        }
                                    }
                                    else
                                    {
                                        // The count is assigned rather than added, so it replaces
                                        // whatever earlier bookings in the loop contributed.
                                        // Example: two present bookings without components, of 2
                                        // and then 3 guests, leave NumeroOspiti at 3.
                                        S.NumeroOspiti = prenotazionipresenti.prerisorse.NumeroOspiti;
                                        if (swRiempito)
                                        {


                                            S.Ospite = prenotazionipresenti.prenotazione.Descrizione;
                                            S.DataArrivo = prenotazionipresenti.dettaglio.DataArrivo;
                                            S.DataPartenza = prenotazionipresenti.dettaglio.DataPartenza;
                                            // In this path the arrangement code is taken from the
                                            // room's booked-ahead view, not from the present
                                            // booking. It stays unset when no booking starts on or
                                            // after the date.
                                            if (prenotazioni.prenotazioni != null)
                                                S.Arrangiamento = prenotazioni.prenotazioni.arrangiamento;
                                            if (!string.IsNullOrEmpty(S.Camera))
                                            {
                                                // When the booking has a customer, both its code and
                                                // the name projected from its anagrafica are copied.
                                                if (prenotazionipresenti.prenotazione.IdClifor != null)
                                                {
                                                    S.CodiceClifor = prenotazionipresenti.clifor.Codice;
                                                    S.DescrizioneClifor = prenotazionipresenti.descrizioneclifor;
                                                }
                                                S.Progressivo = prenotazionipresenti.prenotazione.Progressivo;
                                            }
                                            swRiempito = false;

                                        }
                                    }
                                }
                                if (swRiempito && prenotazioni.prenotazioni != null && prenotazioni.prenotazioni.datainizio == datafiltro)
                                {
                                    S.Ospite = prenotazioni.prenotazioni.prenotazione.Descrizione;
                                    S.DescrizioneClifor = prenotazioni.prenotazioni.descrizioneclifor;
                                    S.DataArrivo = prenotazioni.prenotazioni.datainizio.Value;
                                    S.DataPartenza = prenotazioni.prenotazioni.datafine;
                                    S.Arrangiamento = prenotazioni.prenotazioni.arrangiamento;

                                }

                            }
                            // This is applied after the guest data, so a CC row covering the date
                            // replaces the shown dates and puts its housekeeping note in Ospite
                            // even when guests are present.
                            if (prenotazioni.chiusure != null)
                            {
                                S.DataArrivo = prenotazioni.chiusure.datainizio;
                                S.DataPartenza = prenotazioni.chiusure.datafine;
                                S.Ospite = prenotazioni.chiusure.descrizione;
                            }
                            // DataProssimoArrivo gets the start of the earliest booking arriving
                            // strictly after the date, using the resource start when one is set.
                            if (prenotazioni.prossimoarrivo != null)
                                S.DataProssimoArrivo = prenotazioni.prossimoarrivo.datainizio;


                            // Filled only when requested. The resource annotation of the latest
                            // started booking wins when it is non-empty; otherwise the
                            // booking-level annotation is used.
                            if (swPreparazioneCamera && prenotazioni.ultimaprenotazione != null)
                            {
                                if (!string.IsNullOrEmpty(prenotazioni.ultimaprenotazione.PreparazioneCamera))
                                    S.PreparazioneCamera = prenotazioni.ultimaprenotazione.PreparazioneCamera;
                                else
                                    S.PreparazioneCamera = prenotazioni.ultimaprenotazione.PreparazioneCameraPrenotazione;
                            }
                            // Added unconditionally, so each qualifying room yields exactly one
                            // row in this layout.
                            Dati.Add(S);

                        }
                }
                else
                {
                    // Empty-sheet mode uses the same room filter and order but no booking
                    // subqueries, so rows carry only room identity.
                    var camere = (from Tcamere in Conn.risorse
                                  where
                                    (Tcamere.IdStrutturaRicettiva == idstruttura) &&
                                    (Tcamere.DataInizio == null || Tcamere.DataInizio <= datafiltro) &&
                                    (Tcamere.DataFine == null || Tcamere.DataFine >= datafiltro) &&
                                    Tcamere.tipologierisorse.Tipo == "C"

                                  orderby Tcamere.Ordine, Tcamere.Codice
                                  select new
                                  {
                                      camera = Tcamere,

                                      tipologia = Tcamere.tipologierisorse,
                                  });

                    // Per-guest layout without bookings: one row per room, holding only the room
                    // code.
                    if (nr == false)
                        foreach (var camere1 in camere)
                        {
                            Model.SituazioneCamere S = new Model.SituazioneCamere();
                            S.Camera = camere1.camera.Codice;
                            Dati.Add(S);
                        }
                    else
                        foreach (var camere1 in camere)
                        {
                            // Same room fields as the booking branch of the per-room layout,
                            // including the description override, with guest, count and date
                            // fields left at the model defaults.
                            Model.SituazioneCamere S = new Model.SituazioneCamere();
                            S.Camera = camere1.camera.Codice;
                            S.Tipologia = camere1.tipologia.Codice;
                            S.Ordine = camere1.camera.Ordine;
                            if (InfoGlobali.LicenzaUso == "84")
                                if (!string.IsNullOrEmpty(camere1.camera.Descrizione))
                                    S.Tipologia = camere1.camera.Descrizione;
                            Dati.Add(S);
                        }
                }
            }
            // The collection is fully built before the context is disposed, so the caller receives
            // rows with no pending database work.
            return Dati;
        }
    }
}
