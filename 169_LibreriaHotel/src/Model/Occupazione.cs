using Libreria.DataContext;

namespace LibreriaHotel.Model
{
    /// <summary>
    /// Room-nights (total, closed, occupied), guest nights and arrivals of a period, as the hotel
    /// summaries (095, 139, 274) print them.
    /// </summary>
    public class Occupazione
    {
        public int TotaleCamere { get; set; }
        public int CamereChiuse { get; set; }
        public int CamereOccupate { get; set; }
        public int Presenze { get; set; }
        public int Arrivi { get; set; }

        /// <summary>
        /// Room-nights and guests of the period, both ends inclusive, leaving out the days on which
        /// the property is closed (giornoChiuso). Rooms are the resources of the accommodation
        /// department (idsoggiorno); a closed room is one held by a booking in state CC; the other
        /// bookings, except the cancelled ones (CA) and EA, occupy rooms and bring guests. An
        /// idstruttura of 0 means all properties, with no closed days.
        /// </summary>
        public static T Carica<T>(int idsoggiorno, int idstruttura, DateTime datainizio, DateTime datafine, Func<int, DateTime, bool> giornoChiuso) where T : Occupazione, new()
        {
            T occ = new T();
            using (LibreriaDBContext dbLocal = new LibreriaDBContext())
            {
                var camere = dbLocal.risorse.Where(x => x.IdReparto == idsoggiorno && (idstruttura == 0 || x.IdStrutturaRicettiva == idstruttura))
                    .Select(x => new { x.DataInizio, x.DataFine }).ToList();
                var risorsepren = dbLocal.prenotazionirisorse.Where(x => x.risorse.IdReparto == idsoggiorno && x.prenotazionidettaglio.DataArrivo <= datafine
                        && x.prenotazionidettaglio.DataPartenza > datainizio && (idstruttura == 0 || x.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura)
                        && x.prenotazionidettaglio.prenotazioni.Stato != "CA" && x.prenotazionidettaglio.prenotazioni.Stato != "EA")
                    .Select(x => new { Inizio = x.DataInizio ?? x.prenotazionidettaglio.DataArrivo, Fine = x.DataFine ?? x.prenotazionidettaglio.DataPartenza,
                        Chiusa = x.prenotazionidettaglio.prenotazioni.Stato == "CC" }).ToList();
                var ospiti = dbLocal.prenotazionicomponenti.Where(x => x.prenotazionidettaglio.DataArrivo <= datafine && x.prenotazionidettaglio.DataPartenza > datainizio
                        && (idstruttura == 0 || x.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura) && x.swPresente != null
                        && x.prenotazionidettaglio.prenotazioni.Stato != "CA" && x.prenotazionidettaglio.prenotazioni.Stato != "CC" && x.prenotazionidettaglio.prenotazioni.Stato != "EA")
                    .Select(x => new { x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza }).ToList();
                for (DateTime giorno = datainizio.Date; giorno <= datafine; giorno = giorno.AddDays(1))
                {
                    if (idstruttura != 0 && giornoChiuso(idstruttura, giorno)) continue;
                    occ.TotaleCamere += camere.Count(x => (x.DataInizio == null || x.DataInizio <= giorno) && (x.DataFine == null || x.DataFine >= giorno));
                    // A room is held from its first night to the night before it is freed.
                    var notte = risorsepren.Where(x => x.Inizio <= giorno && (x.Fine > giorno || (x.Chiusa && x.Fine == giorno)));
                    occ.CamereChiuse += notte.Count(x => x.Chiusa);
                    occ.CamereOccupate += notte.Count(x => !x.Chiusa);
                    occ.Presenze += ospiti.Count(x => x.DataArrivo <= giorno && x.DataPartenza > giorno);
                    occ.Arrivi += ospiti.Count(x => x.DataArrivo == giorno);
                }
            }
            return occ;
        }
    }
}
