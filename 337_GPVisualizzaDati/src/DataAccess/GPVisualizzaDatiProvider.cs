/*
 * Reads the computed attendance days and shapes them for display, and changes their state.
 * CaricaGPDatiDipendenti builds the month grid from two queries: the employments overlapping the
 * month, then all their computed days, matched in memory. The single-day, period and
 * next/previous-day reads all go through Carica, which copies each row and its detail lines into
 * view-model objects and sets the name, the weekday and the state image. StatoChiuso and
 * StatoAnomalia are shared by the grid and the day views, so a day shows the same image in both.
 * Each method opens and disposes its own context, so the objects it returns are no longer tracked.
 */
using System.Collections.ObjectModel;
using GPVisualizzaDati.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace GPVisualizzaDati.DataAccess
{
    /// <summary>
    /// Reads the computed days of the attendance calculation (gpdatigiornalieri and their detail
    /// lines) for the month grid, an employee's month and a single day, and reopens or deletes a day.
    /// </summary>
    public class GPVisualizzaDatiProvider
    {
        /// <summary>
        /// Image paths used as the state of a day: closed when the computed day has no anomaly,
        /// anomaly otherwise.
        /// </summary>
        public const string StatoChiuso = "immagini/button_ok.png";
        public const string StatoAnomalia = "immagini/button_cancel.png";

        public ObservableCollection<GPCalcoloDati.Model.Aziende> CaricaAziende()
        {
            return new GPCalcoloDati.DataAccess.GPCalcoloDatiProvider().CaricaAziende();
        }

        public ObservableCollection<AziendeAttivita> CaricaAttivita(int idazienda)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
                return new ObservableCollection<AziendeAttivita>(db.aziendeattivita.Where(z => z.IdAziende == idazienda).OrderBy(z => z.Codice)
                    .Select(z => new AziendeAttivita { Id = z.Id, Codice = z.Codice, Descrizione = z.Descrizione }).ToList());
        }

        public ObservableCollection<PresenzeCodici> CaricaPresenzeCodici()
        {
            return GestioneDB.CaricaDati<PresenzeCodici, Libreria.Model.presenzecodici>();
        }

        /// <summary>
        /// The company's employees with a badge in force in the month (of the activity, when one is
        /// chosen), each with a cell a day: closed, anomaly, or anomaly for a day of the employment
        /// with nothing computed.
        /// </summary>
        public ObservableCollection<GPDatiDipendenti> CaricaGPDatiDipendenti(Model.GPVisualizzaDati filtro)
        {
            // For MeseCorrente 4, inizio is the 1st and fine is the 30th, found as one month later
            // minus one day.
            DateTime inizio = new DateTime(filtro.AnnoCorrente, filtro.MeseCorrente, 1);
            DateTime fine = inizio.AddMonths(1).AddDays(-1);
            ObservableCollection<GPDatiDipendenti> lista = new ObservableCollection<GPDatiDipendenti>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Keeps the company's employments with a positive IdentificativoPresenze that
                // overlap the month: hired by its last day and not dismissed before its first.
                var rapporti = db.rapportilavoro.Where(z => z.IdAzienda == filtro.Azienda.Id && z.IdentificativoPresenze > 0 && z.DataAssunzione <= fine
                    && (z.DataLicenziamento == null || z.DataLicenziamento >= inizio));
                // With an activity chosen, the employment also needs a variant for that activity
                // whose validity overlaps the month.
                if (filtro.Attivita != null)
                    rapporti = rapporti.Where(z => z.rapportilavorovarianti.Any(v => v.IdAziendeAttivita == filtro.Attivita.Id && v.Decorrenza <= fine && (v.DataFine == null || v.DataFine >= inizio)));
                var elenco = rapporti.OrderBy(z => z.anagrafica.RagionprineVane)
                    .Select(z => new { z.Id, z.anagrafica.RagionprineVane, z.DataAssunzione, z.DataLicenziamento }).ToList();
                // The ids go into one Contains query, so all the employees' days are read in a
                // single round trip rather than one per employee.
                List<int> id = elenco.Select(z => z.Id).ToList();
                var giorni = db.gpdatigiornalieri.Where(z => id.Contains(z.IdRapportiLavoro) && z.DataOdierna >= inizio && z.DataOdierna <= fine)
                    .Select(z => new { z.IdRapportiLavoro, z.DataOdierna, z.swAnomalia }).ToList();
                foreach (var rapporto in elenco)
                {
                    GPDatiDipendenti dipendente = new GPDatiDipendenti { IdRapportoLavoro = rapporto.Id, RagionprineVane = rapporto.RagionprineVane, ListaGiorni = new ObservableCollection<GPDatiDipendentiGiorno>() };
                    for (DateTime giorno = inizio; giorno <= fine; giorno = giorno.AddDays(1))
                    {
                        // giorno is always at midnight, so a day matches only when its DataOdierna
                        // has no time part.
                        var calcolato = giorni.FirstOrDefault(z => z.IdRapportiLavoro == rapporto.Id && z.DataOdierna == giorno);
                        string stato = null;
                        // A computed day shows its own state. A day inside the employment with
                        // nothing computed counts as an anomaly. A day outside it keeps a null
                        // state, and its cell shows no image.
                        if (calcolato != null)
                            stato = calcolato.swAnomalia ? StatoAnomalia : StatoChiuso;
                        else if (giorno >= rapporto.DataAssunzione && (rapporto.DataLicenziamento == null || giorno <= rapporto.DataLicenziamento))
                            stato = StatoAnomalia;
                        dipendente.ListaGiorni.Add(new GPDatiDipendentiGiorno { Giorno = giorno.Day, IdRapportoLavoro = rapporto.Id, RagionprineVane = rapporto.RagionprineVane, Stato = stato });
                    }
                    lista.Add(dipendente);
                }
            }
            return lista;
        }

        /// <summary>The employment's computed day of that date, with its lines, or null.</summary>
        public Model.Gpdatigiornalieri CaricaGPDatiGiornalieriDipendente(int idrapportilavoro, DateTime data)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
                return Carica<Model.Gpdatigiornalieri>(db, idrapportilavoro, data.Date, data.Date).FirstOrDefault();
        }

        /// <summary>The employment's computed days in the period, by date.</summary>
        public ObservableCollection<GpdatigiornalieriPerDipendente> CaricaGPDatiGiornalieriDipendente(int idrapportilavoro, DateTime dalladata, DateTime alladata)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
                return new ObservableCollection<GpdatigiornalieriPerDipendente>(Carica<GpdatigiornalieriPerDipendente>(db, idrapportilavoro, dalladata.Date, alladata.Date));
        }

        /// <summary>
        /// The day after (verso true) or before (false) the given one, or the day of data when
        /// there is no direction; null when that day was not computed.
        /// </summary>
        public Model.Gpdatigiornalieri CaricaGPDatiGiornalieriDipendenteGiorno(GPCalcoloDati.Model.Gpdatigiornalieri corrente, bool? verso, DateTime? data)
        {
            // With verso null, data must have a value. Otherwise the day is one before or after
            // corrente: a DataOdierna of the 10th with verso true gives the 11th.
            DateTime giorno = verso == null ? data.Value : corrente.DataOdierna.AddDays(verso.Value ? 1 : -1);
            return CaricaGPDatiGiornalieriDipendente(corrente.IdRapportiLavoro, giorno);
        }

        public void CancellaGPDatiGiornalieri(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The detail lines are included so they can be removed along with the row. An id
                // that is not found leaves the method without changes.
                Libreria.Model.gpdatigiornalieri riga = db.gpdatigiornalieri.Include(z => z.gpdatigiornalieridettaglio).FirstOrDefault(z => z.Id == id);
                if (riga == null) return;
                db.gpdatigiornalieridettaglio.RemoveRange(riga.gpdatigiornalieridettaglio);
                db.gpdatigiornalieri.Remove(riga);
                db.SaveChanges();
            }
        }

        /// <summary>Reopens a closed day: it is marked as an anomaly again.</summary>
        public void AggiornaStatoGPDatiGiornalieri(int idrapportilavoro, DateTime data)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Every row of that employment and date is flagged. When there are none,
                // SaveChanges has nothing to write.
                foreach (Libreria.Model.gpdatigiornalieri riga in db.gpdatigiornalieri.Where(z => z.IdRapportiLavoro == idrapportilavoro && z.DataOdierna == data.Date))
                    riga.swAnomalia = true;
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Shared by the single-day and period reads. T picks the view model to fill, and the rows
        /// are read untracked because they are only copied.
        /// </summary>
        private static List<T> Carica<T>(LibreriaDBContext db, int idrapportilavoro, DateTime dalladata, DateTime alladata) where T : Model.Gpdatigiornalieri, new()
        {
            // The name is read once, since it is the same for every day of the employment.
            string ragionesociale = db.rapportilavoro.Where(z => z.Id == idrapportilavoro).Select(z => z.anagrafica.RagionprineVane).FirstOrDefault();
            var righe = db.gpdatigiornalieri.AsNoTracking().Include(z => z.gpdatigiornalieridettaglio).ThenInclude(z => z.presenzecodici)
                .Where(z => z.IdRapportiLavoro == idrapportilavoro && z.DataOdierna >= dalladata && z.DataOdierna <= alladata).OrderBy(z => z.DataOdierna).ToList();
            List<T> lista = new List<T>();
            foreach (Libreria.Model.gpdatigiornalieri riga in righe)
            {
                // Each detail line's description is set on the new object before its properties
                // are copied in. It is null when the line has no attendance code.
                T giorno = GestioneDB.CopiaProprieta(riga, new T());
                giorno.RagionprineVane = ragionesociale;
                giorno.Giorno = InfoGlobali.GiornoSettimana(riga.DataOdierna);
                giorno.Stato = riga.swAnomalia ? StatoAnomalia : StatoChiuso;
                giorno.ListaGPDatiGiornalieriDettaglio = new ObservableCollection<GPCalcoloDati.Model.Gpdatigiornalieridettaglio>(riga.gpdatigiornalieridettaglio
                    .Select(z => GestioneDB.CopiaProprieta(z, new Model.Gpdatigiornalieridettaglio { PresenzeCodiciDescrizione = z.presenzecodici?.Descrizione })));
                lista.Add(giorno);
            }
            return lista;
        }
    }
}
