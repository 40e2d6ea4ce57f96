using Libreria;
using Presenze.Model;
using System.Collections.ObjectModel;
using LibreriaPaghe;
using Libreria.DataContext;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        /// <summary>
        /// Builds one print row per job, worker and day from the attendance records in the
        /// inclusive date range, optionally narrowed to one worker and one job.
        /// </summary>
        public ObservableCollection<StampaCommesse> GetPresenzeCommesse(int idazienda, Dipendenti dipendente, Aziendeappaltocommessa commessacorrente, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<StampaCommesse> risultato = new ObservableCollection<StampaCommesse>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var tbpresenza = context.presenzecommesse.Where(Tpres => Tpres.rapportilavoro.IdAzienda == idazienda && Tpres.Data >= datainizio && Tpres.Data <=datafine)
                    .Select(Tpres => new 
                    { 
                        presenza=Tpres,
                        rapportolavoro=Tpres.rapportilavoro,
                        commessa=Tpres.aziendeappaltocommessa,
                        dipendente=Tpres.rapportilavoro.anagrafica.RagionprineVane,
                        codicepresenza=Tpres.presenzecodici.Codice
                    });
                // Filters are added to the query before enumeration, so they are applied by the
                // database rather than in memory.
                if (dipendente != null) tbpresenza = tbpresenza.Where(x => x.rapportolavoro.Id == dipendente.IdRapporto);
                if (commessacorrente != null) tbpresenza = tbpresenza.Where(x => x.presenza.IdCommesse == commessacorrente.Id);
                foreach (var item in tbpresenza)
                {
                    // One row per job, worker and date. The lookup scans the whole result list for
                    // every record, so the cost grows with the square of the record count.
                    StampaCommesse stampapresenze = risultato.FirstOrDefault(ts => ts.IdCommessa == item.presenza.IdCommesse && ts.IdRapportoLavoro == item.rapportolavoro.Id && ts.Data == item.presenza.Data);
                    if (stampapresenze == null)
                    {
                        stampapresenze = new StampaCommesse();
                        stampapresenze.IdCommessa = item.presenza.IdCommesse;
                        stampapresenze.CodiceCommessa = item.commessa.Codice;
                        stampapresenze.DescrizioneCommessa = item.commessa.Descrizione;
                        stampapresenze.IdRapportoLavoro = item.rapportolavoro.Id;
                        stampapresenze.Matricola = item.rapportolavoro.ProgressivoAssunzione;
                        stampapresenze.NomeDipendente = item.dipendente;
                        stampapresenze.Data = item.presenza.Data;
                        // Day label is the short weekday name followed by the two-digit day of
                        // month, e.g. a weekday name plus "07" for the 7th.
                        stampapresenze.Giorno = InfoGlobali.GiornoSettimana(stampapresenze.Data, true)?.ToString() + stampapresenze.Data.Day.ToString("00");
                        risultato.Add(stampapresenze);
                    }
                    if (!item.presenza.IdCodicePresenza.HasValue)
                    {
                        // Uncoded hours are assigned, not added, so if several uncoded records
                        // share a job, worker and day, only the last one read survives.
                        stampapresenze.OreOrdinarie = item.presenza.Valore;                   
                    }
                    else
                    {
                        for (int i = 1; i <= 7; i++)
                        {
                            // Causale1..Causale7 act as seven slots filled in order: each coded
                            // record for the same job, worker and day takes the first empty
                            // Causale/Ore pair. An eighth code on one row is dropped without
                            // notice, because the loop ends without writing.
                            var indice = stampapresenze.GetType().GetProperty("Causale" + i.ToString()).GetValue(stampapresenze, null);
                            if (indice == null)
                            {
                                stampapresenze.GetType().GetProperty("Causale" + i.ToString()).SetValue(stampapresenze, item.codicepresenza, null);
                                stampapresenze.GetType().GetProperty("Ore" + i.ToString()).SetValue(stampapresenze, item.presenza.Valore, null);
                                break;
                            }
                        }
                    }

                }
            }
            ObservableCollection<StampaCommesse> parzialestamp = risultato;
            return parzialestamp;
        }
        /// <summary>
        /// Returns the weekday, non-holiday rows for each worker whose total hours differ from the
        /// eight-hour day. Rows from the worker list start empty, so days with no records at all
        /// appear with a total of zero.
        /// </summary>
        public ObservableCollection<StampaCommesse> GetQuadraturaCommesse(int idazienda, Dipendenti? dipendente, Aziendeappaltocommessa? commessacorrente, DateTime datainizio, DateTime datafine, ObservableCollection<Dipendenti> ldip)
        {
            // Hours credited to a code that does not take hours as input (swInputOre false), e.g.
            // a whole day's absence counts as 8.
            int lungormax = 8;
            ObservableCollection<StampaCommesse> risultato = new ObservableCollection<StampaCommesse>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (Dipendenti itemdipendente in ldip)
                {
                    DateTime giornoIniziale = datainizio;
                    DateTime giornoFinale = datafine;
                    // Only workers employed for part of the range are seeded; the range is then
                    // clipped to hiring and termination dates. Equality counts as out: a worker
                    // hired exactly on the last day gets no seeded rows.
                    if (itemdipendente.DataAssunzione < giornoFinale && (itemdipendente.DataLicenziamento == null || itemdipendente.DataLicenziamento > giornoIniziale))
                    {
                        if (itemdipendente.DataAssunzione > giornoIniziale) giornoIniziale = itemdipendente.DataAssunzione;
                        if (itemdipendente.DataLicenziamento != null && itemdipendente.DataLicenziamento < giornoFinale) giornoFinale = (DateTime)itemdipendente.DataLicenziamento!;
                        for (DateTime giorno = giornoIniziale; giorno <= giornoFinale; giorno = giorno.AddDays(1))
                        {
                            bool insNota = true;
                            if (giorno.DayOfWeek == DayOfWeek.Saturday || giorno.DayOfWeek == DayOfWeek.Sunday || LibreriaPaghe.Varie.GiornoFestivo(giorno)) insNota = false;
                            if (insNota)
                            {
                                StampaCommesse? stampapresenze = risultato.FirstOrDefault(x => x.IdRapportoLavoro == itemdipendente.IdRapporto && x.Data == giorno);
                                if (stampapresenze == null)
                                {
                                    stampapresenze = new StampaCommesse();
                                    stampapresenze.IdRapportoLavoro = itemdipendente.IdRapporto;
                                    stampapresenze.Matricola = itemdipendente.Matricola;
                                    stampapresenze.NomeDipendente = itemdipendente.Nome;
                                    stampapresenze.Data = giorno;
                                    stampapresenze.Giorno = InfoGlobali.GiornoSettimana(stampapresenze.Data, true)?.ToString() + stampapresenze.Data.Day.ToString("00");
                                    risultato.Add(stampapresenze);
                                }
                            }
                        }
                    }
                }


                // Only uncoded hours and codes whose Tipo falls in 1..19 are counted toward the
                // daily total; other codes are ignored entirely.
                var tbpresenza = context.presenzecommesse.Where(Tpres => Tpres.rapportilavoro.IdAzienda == idazienda && Tpres.Data >= datainizio && Tpres.Data <= datafine
                    && (Tpres.IdCodicePresenza == null || (Tpres.presenzecodici.Tipo >= 1 && Tpres.presenzecodici.Tipo <= 19))
                    )
                    .Select(Tpres => new
                    {
                        presenza = Tpres,
                        rapportolavoro = Tpres.rapportilavoro,
                        commessa = Tpres.aziendeappaltocommessa,
                        dipendente = Tpres.rapportilavoro.anagrafica.RagionprineVane,
                        codicepresenza = Tpres.presenzecodici
                    });
                
                if (dipendente != null) tbpresenza = tbpresenza.Where(x => x.rapportolavoro.Id == dipendente.IdRapporto);
                if (commessacorrente != null) tbpresenza = tbpresenza.Where(x => x.presenza.IdCommesse == commessacorrente.Id);

                foreach (var item in tbpresenza)
                {
                    // Rows here are keyed by worker and day only, so hours from different jobs on
                    // the same day add into a single row.
                    StampaCommesse stampapresenze = risultato.FirstOrDefault(ts => ts.IdRapportoLavoro == item.rapportolavoro.Id && ts.Data == item.presenza.Data);
                    if (stampapresenze == null)
                    {
                        stampapresenze = new StampaCommesse();
                        stampapresenze.IdRapportoLavoro = item.rapportolavoro.Id;
                        stampapresenze.Matricola = item.rapportolavoro.ProgressivoAssunzione;
                        stampapresenze.NomeDipendente = item.dipendente;
                        stampapresenze.Data = item.presenza.Data;
                        stampapresenze.Giorno = InfoGlobali.GiornoSettimana(stampapresenze.Data, true)?.ToString() + stampapresenze.Data.Day.ToString("00");
                        risultato.Add(stampapresenze);
                    }
                    if (!item.presenza.IdCodicePresenza.HasValue)
                    {
                        // Adds rather than assigns, so several uncoded records on one day
                        // accumulate.
                        stampapresenze.OreOrdinarie = FunzioniNumeriche.AggiungiValore(stampapresenze.OreOrdinarie, item.presenza.Valore);
                    }
                    else
                    {
                        // Unlike the per-job report, a code already in a slot is reused, so
                        // repeated records with the same code add into the same Ore slot instead
                        // of taking a new one.
                        for (int i = 1; i <= 7; i++)
                        {
                            var indice = stampapresenze.GetType().GetProperty("Causale" + i.ToString()).GetValue(stampapresenze, null);
                            string controllo = string.Empty;
                            if (indice == null)
                            {
                                stampapresenze.GetType().GetProperty("Causale" + i.ToString()).SetValue(stampapresenze, item.codicepresenza.Codice, null);
                                controllo = item.codicepresenza.Codice;
                            }
                            else
                            {
                                controllo = indice.ToString();
                            }
                            if (controllo == item.codicepresenza.Codice)
                            {
                                decimal? ore = item.presenza.Valore;
                                if (!item.codicepresenza.swInputOre) ore = lungormax;
                                decimal? vore = (decimal?)stampapresenze.GetType().GetProperty("Ore" + i.ToString()).GetValue(stampapresenze, null);
                                vore = FunzioniNumeriche.AggiungiValore(vore, ore);
                                stampapresenze.GetType().GetProperty("Ore" + i.ToString()).SetValue(stampapresenze, vore, null);
                                break;
                            }
                        }
                    }

                }
            }
            ObservableCollection<StampaCommesse> lista = new ObservableCollection<StampaCommesse>();
            foreach (StampaCommesse item in risultato)
            {
                bool insNota = true;
                // Query rows can fall on weekends or holidays, since only the seeded rows were
                // pre-filtered; these rows are excluded here.
                if (item.Data.DayOfWeek == DayOfWeek.Saturday || item.Data.DayOfWeek == DayOfWeek.Sunday || LibreriaPaghe.Varie.GiornoFestivo(item.Data)) insNota = false;
                if (insNota)
                {
                    decimal ved = FunzioniNumeriche.ToDecimal(item.OreOrdinarie);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore1);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore2);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore3);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore4);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore5);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore6);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore7);
                    // Exact comparison against 8 in decimal: 7.99 or 8.5 is reported as a
                    // mismatch.
                    if (ved != 8) lista.Add(item);
                }
            }
            return lista;
        }

    }
}
