/*
 * Builds the list of stays, each with its guests and rooms, for one structure on one arrival or
 * departure date, from reservation components in the database. It first reads an embedded CSV of
 * municipalities into memory. It then queries components whose first form belongs to the structure
 * and groups them into StayPmsDTO objects keyed by arrival date, reservation id and form number.
 * For each guest it derives age, nationality, birth place and residence codes, a numeric type and
 * the assigned rooms. Birth codes are remapped using the CSV list and fixed rules. One DbContext
 * serves the main query and the per-guest count and room queries.
 */
using Controlli.dateeore;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Windows;
using Libreria;
using IstatHotel.Model;
using System.IO;
using IstatHotel.Sicilia;

namespace IstatHotel.DataAccess
{
    public class IstatHotelProvider
    {
        /// <summary>
        /// A tipo of "A" selects components arriving on data; any other value selects departures.
        /// The match is an exact DateTime equality, so the stored dates and data must agree on
        /// their time part.
        /// </summary>
        public List<StayPmsDTO> CaricaDatiSicilia(int idstruttura, DateTime data, string codicestruttura, string tipo)
        {
            //leggo il file dei comuni incorporato nelle risorse e ne traggo un elenco (viene utilizzato successivamente)
            var assembly = GetType().Assembly;
            // The name must match the embedded resource. If it is absent the stream is null and
            // the StreamReader constructor throws.
            var stream = assembly.GetManifestResourceStream("IstatHotel.comuni.csv");

            List<ComuniSicilia> listacomunisicilia = new List<ComuniSicilia>();
            StreamReader reader = new StreamReader(stream);
            string text = reader.ReadToEnd();
            // Rows split only where the text contains Environment.NewLine, so the file's line
            // endings must match the platform's.
            string[] rows = text.Split(new[] { Environment.NewLine }, StringSplitOptions.None);
            // The flag skips the first row as a header. It becomes true after that first pass, so
            // every later row is parsed.
            bool caricato = false;
            foreach (string row in rows)
            {
                if (caricato)
                {
                    // Empty rows, such as the one after a trailing newline, are skipped.
                    if (row.Length == 0) continue;
                    ComuniSicilia comunesicilia = new ComuniSicilia();
                    // The columns are code, description, province, validity start and validity
                    // end. This is a plain comma split with no quoting, so a row with fewer than
                    // five fields throws.
                    string[] campi = row.Split(',');
                    comunesicilia.Codice = campi[0];
                    comunesicilia.Descrizione = campi[1];
                    comunesicilia.Provincia = campi[2];
                    // Empty date columns leave the value unset. The birth-place remapping below
                    // tests those unset values.
                    if (campi[3] != string.Empty) comunesicilia.DataInizioVal = DateTime.Parse(campi[3]).Date;
                    if (campi[4] != string.Empty) comunesicilia.DataFineVal = DateTime.Parse(campi[4]).Date;
                    listacomunisicilia.Add(comunesicilia);
                }
                caricato = true;
            }

            List<StayPmsDTO> arrivisicilia = new List<StayPmsDTO>();
            using (Libreria.DataContext.LibreriaDBContext dbContext = new())
            {
                // The projection runs in the database. Components without a form or a room
                // resource get a form number of 0 and a null room. IdGruppo and CodicePrenotazione
                // both hold the reservation id.
                IQueryable<DatiQuery> quer = dbContext.prenotazionicomponenti.Where(Tcomp => Tcomp.schedeps.Count() != 0 && 
                    Tcomp.schedeps.FirstOrDefault().IdStrutturaRicettiva == idstruttura && 
                    Tcomp.CodiceResidenzaIstat != null).Select(Tcomp => new DatiQuery
                    {
                        CodiceResidenzaIstat = Tcomp.CodiceResidenzaIstat.ToUpper(),
                        DataArrivo = Tcomp.prenotazionidettaglio.DataArrivo,
                        DataPartenza = Tcomp.prenotazionidettaglio.DataPartenza,
                        swPresente = Tcomp.swPresente,
                        Id = Tcomp.Id,
                        NumeroSchedina = Tcomp.schedeps.FirstOrDefault() != null ? Tcomp.schedeps.FirstOrDefault().Progressivo : 0,
                        Camera = Tcomp.prenotazionicomponentirisorse.FirstOrDefault() != null ? Tcomp.prenotazionicomponentirisorse.FirstOrDefault().prenotazionirisorse.risorse.Codice : null,
                        Nome = Tcomp.anagrafica.RagionprineVane,
                        DataNascita = Tcomp.anagrafica.DataNascita,
                        Sesso = Tcomp.anagrafica.Sesso,
                        CodiceComune = Tcomp.anagrafica.ComuneLegale,
                        Cittadinanza = Tcomp.anagrafica.Cittadinanza,
                        IdGruppo = Tcomp.prenotazionidettaglio.prenotazioni.Id,
                        EsenzioneTassa = Tcomp.EsenzioneTassaSoggiorno,
                        DataEsenzioneTassa = Tcomp.DecorrenzaEsenzioneTassaSoggiorno,
                        CodicePrenotazione = Tcomp.prenotazionidettaglio.prenotazioni.Id,
                        ComuneNascita = Tcomp.anagrafica.LuogoNascita,
                        GruppoEffettivo = Tcomp.prenotazionidettaglio.prenotazioni.swGruppoEffettivo,
                        IdSchedina = Tcomp.schedeps.FirstOrDefault().Id
                    });

                // The date filter is composed onto the query, so it still runs in SQL before
                // ToList.
                if (tipo == "A")
                    quer = quer.Where(x => x.DataArrivo == data);
                else
                    quer = quer.Where(x => x.DataPartenza == data);
                // Ordering by reservation and then form id adds guests of a stay in a stable
                // order. This decides which guest is first and so gets type 17 or 18 rather than
                // 19 or 20.
                foreach (var arrivo in quer.OrderBy(x => x.CodicePrenotazione).ThenBy(x => x.IdSchedina).ToList())
                {
                    // Guests sharing arrival date, reservation and form number share one stay. For
                    // reservation 57 and form 3 the key is the eight-digit arrival date followed
                    // by "_57_3".
                    string codicestay = arrivo.DataArrivo.ToString("yyyyMMdd") + "_" + arrivo.CodicePrenotazione + "_" + arrivo.NumeroSchedina;
                    StayPmsDTO stay = arrivisicilia.FirstOrDefault(x => x.StayId == codicestay);
                    // A new stay is created and listed only the first time its key is seen.
                    if (arrivisicilia.FirstOrDefault(x => x.StayId == codicestay) == null)
                    {
                        stay = new StayPmsDTO();
                        stay.StayId = codicestay;
                        stay.HotelCode = codicestruttura;
                        stay.Guests = new List<GuestPmsDTO>();
                        arrivisicilia.Add(stay);
                    }
                    GuestPmsDTO guest = new GuestPmsDTO();
                    // The guest joins the stay before its fields are set, so the Guests.Count
                    // tests below already include it.
                    stay.Guests.Add(guest);
                    guest.GuestId = arrivo.Id.ToString();
                    // Age is whole days up to data divided by 365 and truncated, so 10,000 days
                    // gives 27. A missing birth date makes the cast throw.
                    guest.Age = (uint)Math.Truncate((data - (DateTime)arrivo.DataNascita).TotalDays / 365);
                    // An empty citizenship gets the fixed default code.
                    if (string.IsNullOrEmpty(arrivo.Cittadinanza))
                        guest.NationalityCode = "100000100";
                    else
                        guest.NationalityCode = GestioneAnagrafica.DataAccess.RicercaComuneProvider.FormaCodiceStato(arrivo.Cittadinanza);
                    // Codes starting with "Z" are formatted as states, all others as
                    // municipalities.
                    if (arrivo.ComuneNascita.StartsWith("Z"))
                        guest.BirthPlaceCode = GestioneAnagrafica.DataAccess.RicercaComuneProvider.FormaCodiceStato(arrivo.ComuneNascita);
                    else
                    {
                        // The formatted code may then be rewritten: 411141005 becomes 411041005.
                        // If the code is in the CSV list with a validity start, it is replaced
                        // below.
                        guest.BirthPlaceCode = GestioneAnagrafica.DataAccess.RicercaComuneProvider.FormaCodiceComune(arrivo.ComuneNascita, false);

                        //variazione del codice di provincia (41)
                        if (guest.BirthPlaceCode.StartsWith("411141"))
                            guest.BirthPlaceCode = "411041" + guest.BirthPlaceCode.Substring(6);

                        //controllo se il comune è tra quelli che hanno cambiato provincia
                        ComuniSicilia comunesicilia = listacomunisicilia.FirstOrDefault(x => x.Codice == guest.BirthPlaceCode);
                        // Only entries carrying a validity start trigger the swap. The replacement
                        // is the first row with the same description and a validity end.
                        if (comunesicilia != null && comunesicilia.DataInizioVal != null)
                        {
                            //se appartiene alla lista uso l'altro codice
                            ComuniSicilia comunesiciliadue = listacomunisicilia.FirstOrDefault(x => x.Descrizione == comunesicilia.Descrizione && x.DataFineVal != null);
                            if (comunesiciliadue != null)
                                guest.BirthPlaceCode = comunesiciliadue.Codice;
                        }
                    }

                    //Gestione codice di nascita variato
                    if (guest.BirthPlaceCode == "418101010" && guest.Age > 27)
                        guest.BirthPlaceCode = "418079521";

                    //Gestione RIPOSTO	
                    if (guest.BirthPlaceCode == "401103057" && guest.Age > 27)
                        guest.BirthPlaceCode = "401003669";

                    // Residence uses the same state or municipality choice as birth place, but no
                    // remapping is applied.
                    if (arrivo.CodiceComune.StartsWith("Z"))
                        guest.ResidencePlaceCode = GestioneAnagrafica.DataAccess.RicercaComuneProvider.FormaCodiceStato(arrivo.CodiceComune);
                    else
                        guest.ResidencePlaceCode = GestioneAnagrafica.DataAccess.RicercaComuneProvider.FormaCodiceComune(arrivo.CodiceComune, false);
                    // This counts forms of the structure on the arrival date with this progressive
                    // number. Exactly one gives type 16.
                    int numerop = dbContext.schedeps.Count(x => x.IdStrutturaRicettiva == idstruttura && x.Data == arrivo.DataArrivo && x.Progressivo == arrivo.NumeroSchedina);
                    if (numerop == 1)
                        guest.Type = 16;
                    else
                    {
                        // A GruppoEffettivo of false or null gives 17, or 19 for any guest after
                        // the first in the stay. True gives 18, or 20 for later guests.
                        if (arrivo.GruppoEffettivo != true)
                        {
                            guest.Type = 17;
                            if (stay.Guests.Count > 1)
                                guest.Type = 19;
                        }
                        else
                        {
                            guest.Type = 18;
                            if (stay.Guests.Count > 1)
                                guest.Type = 20;
                        }
                    }
                    // Any value other than "M", null included, maps to 2.
                    guest.Gender = (uint)(arrivo.Sesso == "M" ? 1 : 2);
                    // Dates are set to noon and printed with a literal ".000Z". No time zone
                    // conversion takes place.
                    guest.ArrivalDate = arrivo.DataArrivo.Date.AddHours(12).ToString("yyyy-MM-ddTHH:mm:ss.000Z");
                    guest.DepartureDate = arrivo.DataPartenza.Date.AddHours(12).ToString("yyyy-MM-ddTHH:mm:ss.000Z");
                    // Checkout is true when departure falls on or before the reference date.
                    guest.Checkout = arrivo.DataPartenza <= data;
                    guest.EMail = string.Empty;
                    guest.BedOccupancy = true;
                    guest.Rooms = new List<RoomPmsDTO>();

                    // Each link between this component and a reservation resource yields one room,
                    // so a guest can have several rooms or none.
                    var join = dbContext.prenotazionicomponentirisorse.Join(dbContext.prenotazionirisorse, precompris => precompris.IdPrenotazioniRisorse, prerisorse => prerisorse.Id, (precompris, prerisorse) => new { precompris, prerisorse });
                    var wheresecondo = join.Where(h => h.precompris.IdPrenotazioniComponenti == arrivo.Id);
                    foreach (var risorsacam in wheresecondo.Select(x => new { prerisorsa = x.prerisorse, risorsa = x.prerisorse.risorse }).ToList())
                    {
                        RoomPmsDTO room = new RoomPmsDTO();
                        room.RoomId = risorsacam.risorsa.Codice;
                        // The start falls back to the arrival date when the resource has no start.
                        room.StartDate = (risorsacam.prerisorsa.DataInizio != null ? risorsacam.prerisorsa.DataInizio.Value : arrivo.DataArrivo).Date.AddHours(12).ToString("yyyy-MM-ddTHH:mm:ss.000Z");
                        // A resource end date is moved one day later, so a resource ending on day
                        // 10 gives day 11 at noon. Without an end date, the departure date is used
                        // unchanged.
                        room.EndDate = (risorsacam.prerisorsa.DataFine != null ? risorsacam.prerisorsa.DataFine.Value.Date.AddDays(1) : arrivo.DataPartenza.Date).AddHours(12).ToString("yyyy-MM-ddTHH:mm:ss.000Z");
                        guest.Rooms.Add(room);
                    }
                }
            }
            // The list is empty when no component matched the filters.
            return arrivisicilia;
        }
    }
}
