/*
 * Builds the nationality statistics in two stages. CaricaSoggiorni turns each booking of the
 * period into dated guest nights under one key, a nation code or, for Italians only, a province.
 * RaggruppaPresenze then sums those nights by month for the presences print, while
 * CaricaProduzione sums them by key and by channel or customer, adding the charges posted in each
 * stay's window. Channel and customer names come from listacanali and listaclifor, class state
 * that is not set here.
 */
using Libreria.DataContext;
using StatisticheNazionalita.Model;
using System.Collections.ObjectModel;

namespace StatisticheNazionalita.DataAccess
{
    // The print loaders that the view model calls: guest nights of the structure's bookings in the
    // year (up to the month, 0 = all), by nation, or by Italian province for Italians only.
    public partial class StatisticheNazionalitaProvider
    {
        /// <summary>One booking's guest nights by date, with its nation code and channel.</summary>
        internal record Soggiorno(int IdPrenotazione, int IdCanale, int IdClifor, string Codice, List<(DateTime Notte, int Ospiti)> Notti);

        private List<Soggiorno> CaricaSoggiorni(int idstruttura, int anno, bool swsoloitaliani, Clifor clifor, int almese)
        {
            // The period runs from 1 January to the last day of month almese, found as the first
            // of the next month minus one day; for example, almese 2 gives the last day of
            // February, leap years included, and 0 or any value outside 1-12 takes the whole year.
            DateTime inizio = new DateTime(anno, 1, 1);
            DateTime fine = almese >= 1 && almese <= 12 ? new DateTime(anno, almese, 1).AddMonths(1).AddDays(-1) : new DateTime(anno, 12, 31);
            var lista = new List<Soggiorno>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Keeps bookings that overlap the period at all and leaves out the states CC, LA
                // and CA; the nights outside the period are clipped later.
                var pren = db.prenotazioni.Where(p => p.DataInizio <= fine && p.DataFine >= inizio && p.Stato != "CC" && p.Stato != "LA" && p.Stato != "CA");
                if (idstruttura != 0) pren = pren.Where(p => p.IdStrutturaRicettiva == idstruttura);
                if (clifor != null) pren = pren.Where(p => p.IdClifor == clifor.Id);
                // The left join keeps bookings with no registry row; their null Comune counts as
                // Italy in NazioneOProvincia.
                var righe = (from p in pren
                             join a in db.anagrafica on p.IdAnagrafica equals a.Id into aa
                             from a in aa.DefaultIfEmpty()
                             select new { p.Id, p.IdCanale, p.IdClifor, Comune = a == null ? null : a.ComuneLegale }).ToList();
                foreach (var r in righe)
                {
                    string codice = NazioneOProvincia(r.Comune, swsoloitaliani);
                    // A null key means a foreign guest while only Italians are wanted, so that
                    // booking is dropped entirely.
                    if (codice == null) continue;
                    var notti = new List<(DateTime, int)>();
                    foreach (var d in db.prenotazionidettaglio.Where(x => x.IdPrenotazione == r.Id).ToList())
                    {
                        // Guests are the resource rows with no start date or one equal to the
                        // arrival date, plus the typology rows; the int? cast makes an empty sum
                        // come out as null and then 0.
                        int ospiti = db.prenotazionirisorse.Where(x => x.IdPrenotazioniDettaglio == d.Id && (x.DataInizio == null || x.DataInizio == d.DataArrivo)).Sum(x => (int?)x.NumeroOspiti) ?? 0;
                        ospiti += db.prenotazionitipologie.Where(x => x.IdPrenotazioniDettaglio == d.Id).Sum(x => x.NumeroOspiti) ?? 0;
                        // Counts nights from arrival up to the day before departure and keeps only
                        // those inside the period; for example, arriving on the 30th and leaving
                        // on the 2nd gives two nights.
                        for (DateTime n = d.DataArrivo.Date; n < d.DataPartenza.Date; n = n.AddDays(1))
                            if (n >= inizio && n <= fine) notti.Add((n, ospiti));
                    }
                    // A booking whose nights all fall outside the period is still added, with an
                    // empty list; the aggregators treat it as zero.
                    lista.Add(new Soggiorno(r.Id, r.IdCanale ?? 0, r.IdClifor ?? 0, codice, notti));
                }
            }
            return lista;
        }

        /// <summary>
        /// The row key of a guest's legal place: a nation code ("Z...") as it is, an Italian town
        /// as "Z000" (Italy); with swsoloitaliani the Italian town's province, and null (left out)
        /// for foreigners. An empty place counts as Italy.
        /// </summary>
        internal static string NazioneOProvincia(string comune, bool swsoloitaliani, Func<string, string> provincia = null)
        {
            // A code counts as foreign when it starts with Z (case-insensitive) and is not Z000,
            // so z100 is returned as Z100.
            bool estero = !string.IsNullOrEmpty(comune) && comune.ToUpper().StartsWith("Z") && comune.ToUpper() != "Z000";
            if (!swsoloitaliani) return estero ? comune.ToUpper() : "Z000";
            if (estero) return null;
            // With swsoloitaliani, an Italian guest with no town, or with Z000, falls under the
            // empty province key.
            if (string.IsNullOrEmpty(comune) || comune.ToUpper() == "Z000") return "";
            // Unless a lookup is passed in, the province comes from the towns table, and an
            // unknown town gives an empty key.
            provincia ??= c => GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(c)?.Provincia ?? "";
            return provincia(comune);
        }

        /// <summary>
        /// In Italians-only mode the province code is used as its own description; otherwise the
        /// nation name is looked up, falling back to the code.
        /// </summary>
        private static string Descrizione(string codice, bool swsoloitaliani)
        {
            if (swsoloitaliani) return codice;
            if (codice == "Z000") return "ITALIA";
            return GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(codice)?.Descrizione ?? codice;
        }

        /// <summary>Sums guest nights by key and month; "A" sorts by name, else by presences descending.</summary>
        internal static ObservableCollection<StampaPresenze> RaggruppaPresenze(IEnumerable<Soggiorno> soggiorni, string ordinamento, Func<string, string> descrizione)
        {
            var righe = new List<StampaPresenze>();
            foreach (var s in soggiorni)
            {
                // Each key gets exactly one row, found by a linear search and created on first
                // use.
                var riga = righe.FirstOrDefault(x => x.CodiceNazione == s.Codice);
                if (riga == null)
                {
                    riga = new StampaPresenze { CodiceNazione = s.Codice, DescrizioneNazione = descrizione(s.Codice) };
                    righe.Add(riga);
                }
                // Each night is added to the month it falls in, so a stay across two months is
                // split between both.
                foreach (var n in s.Notti) riga.Aggiungi(n.Notte.Month, n.Ospiti);
            }
            // Any ordering other than "A" sorts by yearly total, largest first.
            var ordinate = ordinamento == "A" ? righe.OrderBy(x => x.DescrizioneNazione) : righe.OrderByDescending(x => x.ValoreTotale);
            return new ObservableCollection<StampaPresenze>(ordinate);
        }

        internal ObservableCollection<StampaPresenze> CaricaDatiPresenze(int idstruttura, int anno, string ordinamento, bool swsoloitaliani, Clifor clifor, int almese)
        {
            return RaggruppaPresenze(CaricaSoggiorni(idstruttura, anno, swsoloitaliani, clifor, almese), ordinamento, c => Descrizione(c, swsoloitaliani));
        }

        internal ObservableCollection<StampaCanale> CaricaDatiAnalisi(int idstruttura, int anno, string ordinamento, bool swsoloitaliani, Clifor clifor, int almese)
        {
            return CaricaProduzione(idstruttura, anno, ordinamento, swsoloitaliani, clifor, almese, false);
        }

        internal ObservableCollection<StampaCanale> CaricaDatiAnalisiSoggetti(int idstruttura, int anno, string ordinamento, bool swsoloitaliani, Clifor clifor, int almese)
        {
            return CaricaProduzione(idstruttura, anno, ordinamento, swsoloitaliani, clifor, almese, true);
        }

        /// <summary>
        /// Rows by nation and channel (or customer, with swsoggetti): guest nights, the stay product
        /// (charges posted from the booking's charges) and the extras (other charges of its guests)
        /// posted in the period.
        /// </summary>
        private ObservableCollection<StampaCanale> CaricaProduzione(int idstruttura, int anno, string ordinamento, bool swsoloitaliani, Clifor clifor, int almese, bool swsoggetti)
        {
            var soggiorni = CaricaSoggiorni(idstruttura, anno, swsoloitaliani, clifor, almese);
            var righe = new List<StampaCanale>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var s in soggiorni)
                {
                    // Bookings without a channel or customer were given id 0, so they share one
                    // row per key.
                    int id = swsoggetti ? s.IdClifor : s.IdCanale;
                    var riga = righe.FirstOrDefault(x => x.CodiceNazione == s.Codice && x.IdCanale == id);
                    if (riga == null)
                    {
                        riga = new StampaCanale { CodiceNazione = s.Codice, DescrizioneNazione = Descrizione(s.Codice, swsoloitaliani), IdCanale = id };
                        if (swsoggetti) riga.DescrizioneCanale = listaclifor.FirstOrDefault(x => x.Id == id)?.RagionprineVane;
                        else riga.DescrizioneCanale = listacanali.FirstOrDefault(x => x.Id == id)?.Descrizione;
                        righe.Add(riga);
                    }
                    riga.Presenze += s.Notti.Sum(x => x.Ospiti);
                    // With no nights in the period there is no window for charges; the booking has
                    // already added zero presences.
                    if (s.Notti.Count == 0) continue;
                    // Only charges posted between the first and the last counted night of this
                    // booking are taken.
                    DateTime dal = s.Notti.Min(x => x.Notte), al = s.Notti.Max(x => x.Notte);
                    var addebiti = (from a in db.addebiti
                                    join c in db.prenotazionicomponenti on a.IdPrenotazioniComponenti equals c.Id
                                    join d in db.prenotazionidettaglio on c.IdPrenotazioniDettaglio equals d.Id
                                    where d.IdPrenotazione == s.IdPrenotazione && a.DataErogazione >= dal && a.DataErogazione <= al && a.swEscludiProduzione != true
                                    select new { a.IdPrenotazioniAddebiti, a.Quantita, a.Valore, a.Sconto }).ToList();
                    foreach (var a in addebiti)
                    {
                        // For example, 2 units at 50 with a discount of 10 give 90.
                        decimal importo = a.Quantita * a.Valore - a.Sconto;
                        // Charges linked to a booking charge count as stay product; all others
                        // count as extras.
                        if (a.IdPrenotazioniAddebiti != null) riga.Prodotto += importo;
                        else riga.ProdottoServizi += importo;
                    }
                    // The total is recomputed after every booking, so it always equals both parts
                    // summed.
                    riga.Totale = riga.Prodotto + riga.ProdottoServizi;
                }
            }
            var ordinate = ordinamento == "A" ? righe.OrderBy(x => x.DescrizioneNazione).ThenBy(x => x.DescrizioneCanale) : righe.OrderByDescending(x => x.Totale);
            return new ObservableCollection<StampaCanale>(ordinate);
        }
    }
}
