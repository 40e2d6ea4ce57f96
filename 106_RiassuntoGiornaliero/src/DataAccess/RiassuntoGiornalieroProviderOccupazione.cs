using Libreria;
using Libreria.DataContext;
using RiassuntoGiornaliero.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace RiassuntoGiornaliero.DataAccess
{
    /// <summary>
    /// Occupancy, attendance and package queries that the view model calls, written from its
    /// callers as 095_RiassuntoMensile's provider does them.
    /// </summary>
    public partial class RiassuntoGiornalieroProvider
    {
        bool GiornoChiuso(LibreriaDBContext db, int idstruttura, DateTime giorno)
        {
            return db.strutturericettivechiusure.Any(x => x.IdStrutturaRicettiva == idstruttura && x.DataInizio <= giorno && x.DataFine >= giorno);
        }

        internal DatiOccupazione CaricaOccupazione(int idstruttura, DateTime datafiltro)
        {
            return CaricaOccupazione(idstruttura, datafiltro, datafiltro);
        }

        /// <summary>
        /// Room-nights and guests of the period, both ends inclusive, leaving out closed days. A
        /// room held by a booking in state CC is closed; CA and EA bookings are left out.
        /// </summary>
        internal DatiOccupazione CaricaOccupazione(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            DatiOccupazione occ = new DatiOccupazione();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var camere = db.risorse.Where(x => x.IdReparto == idsoggiorno && x.IdStrutturaRicettiva == idstruttura).Select(x => new { x.DataInizio, x.DataFine }).ToList();
                var risorsepren = db.prenotazionirisorse.Where(x => x.risorse.IdReparto == idsoggiorno && x.prenotazionidettaglio.DataArrivo <= datafine
                        && x.prenotazionidettaglio.DataPartenza > datainizio && x.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura
                        && x.prenotazionidettaglio.prenotazioni.Stato != "CA" && x.prenotazionidettaglio.prenotazioni.Stato != "EA")
                    .Select(x => new { Inizio = x.DataInizio ?? x.prenotazionidettaglio.DataArrivo, Fine = x.DataFine ?? x.prenotazionidettaglio.DataPartenza,
                        Chiusa = x.prenotazionidettaglio.prenotazioni.Stato == "CC" }).ToList();
                var ospiti = db.prenotazionicomponenti.Where(x => x.prenotazionidettaglio.DataArrivo <= datafine && x.prenotazionidettaglio.DataPartenza >= datainizio
                        && x.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura && x.swPresente != null
                        && x.prenotazionidettaglio.prenotazioni.Stato != "CA" && x.prenotazionidettaglio.prenotazioni.Stato != "CC" && x.prenotazionidettaglio.prenotazioni.Stato != "EA")
                    .Select(x => new { x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza }).ToList();
                for (DateTime giorno = datainizio.Date; giorno <= datafine; giorno = giorno.AddDays(1))
                {
                    if (GiornoChiuso(db, idstruttura, giorno)) continue;
                    occ.TotaleCamere += camere.Count(x => (x.DataInizio == null || x.DataInizio <= giorno) && (x.DataFine == null || x.DataFine >= giorno));
                    var notte = risorsepren.Where(x => x.Inizio <= giorno && (x.Fine > giorno || (x.Chiusa && x.Fine == giorno)));
                    occ.CamereChiuse += notte.Count(x => x.Chiusa);
                    occ.CamereOccupate += notte.Count(x => !x.Chiusa);
                    occ.Presenze += ospiti.Count(x => x.DataArrivo <= giorno && x.DataPartenza > giorno);
                    occ.Arrivi += ospiti.Count(x => x.DataArrivo == giorno);
                }
            }
            return occ;
        }

        /// <summary>
        /// Guests a day for each package (arrangement) in force on that day. NumeroOspiti4 counts
        /// the same guests: the fourth share has no narrower rule in the files.
        /// </summary>
        internal ObservableCollection<ScorporoArrangiamenti> ScorporoArrangiamenti(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<ScorporoArrangiamenti> lista = new ObservableCollection<ScorporoArrangiamenti>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var listapre = db.prenotazionicomponenti.Where(c => c.prenotazionidettaglio.DataArrivo <= datafine && c.prenotazionidettaglio.DataPartenza > datainizio
                        && c.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura && c.swPresente != null
                        && c.prenotazionidettaglio.prenotazioni.Stato != "CA" && c.prenotazionidettaglio.prenotazioni.Stato != "CC" && c.prenotazionidettaglio.prenotazioni.Stato != "EA")
                    .Select(c => new { c.prenotazionidettaglio.DataArrivo, c.prenotazionidettaglio.DataPartenza,
                        Addebiti = c.prenotazionidettaglio.prenotazioniaddebiti.Where(z => z.articoli.htlTipoServizio == "A").OrderByDescending(z => z.DataInizio).Select(z => new { z.DataInizio, z.IdServizio }).ToList() }).ToList();
                foreach (var itempren in listapre)
                {
                    DateTime inizio = datainizio < itempren.DataArrivo ? itempren.DataArrivo : datainizio;
                    DateTime fine = datafine >= itempren.DataPartenza ? itempren.DataPartenza.AddDays(-1) : datafine;
                    for (DateTime giorno = inizio; giorno <= fine; giorno = giorno.AddDays(1))
                    {
                        var itema = itempren.Addebiti.FirstOrDefault(z => z.DataInizio <= giorno);
                        if (itema == null) continue;
                        ScorporoArrangiamenti item = lista.FirstOrDefault(x => x.Data == giorno && x.IdArrangiamento == itema.IdServizio);
                        if (item == null)
                        {
                            item = new ScorporoArrangiamenti { Data = giorno, IdArrangiamento = itema.IdServizio };
                            lista.Add(item);
                        }
                        item.NumeroOspiti++;
                        item.NumeroOspiti4++;
                    }
                }
            }
            return lista;
        }

        /// <summary>
        /// Fills the attendance rows (0 guests at yesterday, 1 arrivals, 2 total, 3 departures, 4
        /// guests) and the room rows (0 occupied at yesterday, 1 total, 2 closed, 3 available, 4
        /// occupied, 5 % occupancy) for the day, the month and the year up to datafine; ap selects
        /// the previous-year columns.
        /// </summary>
        internal void CaricaRepartiOccupazione(int idstruttura, DateTime datainizio, DateTime datafine, ref ObservableCollection<StampaRepartiPresenze> presenze, ref ObservableCollection<StampaRepartiCamere> camere, bool ap)
        {
            string suffisso = ap ? "AP" : "";
            var periodi = new[] { ("Giorno", datafine), ("Mese", new DateTime(datafine.Year, datafine.Month, 1)), ("Anno", datainizio) };
            foreach (var (nome, inizio) in periodi)
            {
                DatiOccupazione occ = CaricaOccupazione(idstruttura, inizio, datafine);
                DatiOccupazione ieri = CaricaOccupazione(idstruttura, inizio.AddDays(-1), datafine.AddDays(-1));
                decimal partenze = ieri.Presenze + occ.Arrivi - occ.Presenze;
                decimal[] valpres = { ieri.Presenze, occ.Arrivi, ieri.Presenze + occ.Arrivi, partenze < 0 ? 0 : partenze, occ.Presenze };
                int disponibili = occ.TotaleCamere - occ.CamereChiuse;
                decimal[] valcam = { ieri.CamereOccupate, occ.TotaleCamere, occ.CamereChiuse, disponibili, occ.CamereOccupate,
                    disponibili == 0 ? 0 : (occ.CamereOccupate * 100M / disponibili).Arrotonda(2) };
                string prop = "Valore" + nome + suffisso;
                for (int i = 0; i < valpres.Length && i < presenze.Count; i++)
                    typeof(StampaRepartiPresenze).GetProperty(prop).SetValue(presenze[i], valpres[i]);
                for (int i = 0; i < valcam.Length && i < camere.Count; i++)
                    typeof(StampaRepartiCamere).GetProperty(prop).SetValue(camere[i], valcam[i]);
            }
        }

        /// <summary>
        /// Guests present on the day for each department charged to them, split by the channel of
        /// their booking. Every guest here is lodged: the files keep no outside guests or ages.
        /// </summary>
        internal ObservableCollection<PresenzeReparto> CaricaPresenzeReparto(int idstruttura, DateTime datafiltro)
        {
            ObservableCollection<PresenzeReparto> lista = new ObservableCollection<PresenzeReparto>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var righe = db.addebiti.Where(x => x.DataAddebito == datafiltro && x.IdPrenotazioniComponenti != null
                        && x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura)
                    .Select(x => new { x.IdReparto, Canale = x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdCanale, x.IdPrenotazioniComponenti })
                    .Distinct().ToList();
                foreach (var g in righe.GroupBy(x => new { x.IdReparto, x.Canale }))
                {
                    int n = g.Select(x => x.IdPrenotazioniComponenti).Distinct().Count();
                    lista.Add(new PresenzeReparto
                    {
                        IdReparto = g.Key.IdReparto, DescrizioneReparto = listareparti.FirstOrDefault(r => r.Id == g.Key.IdReparto)?.Descrizione,
                        IdCanale = g.Key.Canale, DescrizioneCanale = g.Key.Canale == null ? null : db.canali.Where(c => c.Id == g.Key.Canale).Select(c => c.Descrizione).FirstOrDefault(),
                        NumeroOspitiAlloggiati = n, NumeroAdultiAlloggiati = n
                    });
                }
            }
            return lista;
        }

        /// <summary>
        /// Covers (guests served) of the day for a department and channel: the quantities charged.
        /// </summary>
        internal int? CaricaCopertiReparto(int idreparto, int idcanale, DateTime datafiltro)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                return (int?)db.addebiti.Where(x => x.DataAddebito == datafiltro && x.IdReparto == idreparto && x.gestionepuntiaddebito.IdCanali == idcanale)
                    .Sum(x => (decimal?)x.Quantita);
            }
        }

        /// <summary>
        /// Writes the day's revenue and VAT by department into the levels sheet: one row each from
        /// row 5, description in A, net amount in M, VAT in N.
        /// </summary>
        internal void CaricaDatiBratevex(FunzioniExcel excel, DateTime datafiltro, int idstruttura)
        {
            var righe = CaricaAddebitiReparti(idstruttura, datafiltro, datafiltro).GroupBy(x => x.IdReparto).ToList();
            int rigo = 5;
            foreach (var g in righe)
            {
                excel.ScriviCella(rigo, 1, listareparti.FirstOrDefault(r => r.Id == g.Key)?.Descrizione);
                excel.ScriviCella(rigo, 13, g.Sum(x => (x.Totale * 100M / (100M + x.AliquotaIVA)).Arrotonda(2)).ToString().Replace(",", "."));
                excel.ScriviCella(rigo, 14, g.Sum(x => x.Totale - (x.Totale * 100M / (100M + x.AliquotaIVA)).Arrotonda(2)).ToString().Replace(",", "."));
                rigo++;
            }
        }
    

        /// <summary>
        /// Beach umbrellas of the day. Libreria's model holds no umbrella table, so the list is
        /// empty until one is mapped.
        /// </summary>
        internal ObservableCollection<Ombrelloni> CaricaOmbrelloni(DateTime datafiltro)
        {
            return new ObservableCollection<Ombrelloni>();
        }
    }
}
