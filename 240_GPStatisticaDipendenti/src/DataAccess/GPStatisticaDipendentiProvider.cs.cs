/*
 * Builds the lists behind an employee statistics print: companies, a company's employees whose
 * employment overlaps a month, cost centres sorted by description, and the print's daily rows.
 * Each method except CaricaCentriCosto opens its own LibreriaDBContext and runs its query to a
 * list before the context is disposed. The print method reads daily records for the company and
 * date range, orders them, drops rows outside the chosen cost centre, and has RigaStampa decide
 * presence and sum minutes. RigaStampa is static and reads only its arguments.
 */
using System;
using System.Runtime;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using GPStatisticaDipendenti.Model;

namespace GPStatisticaDipendenti.DataAccess
{
    public class GPStatisticaDipendentiProvider
    {
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> r = new ObservableCollection<Aziende>();

            using (var Db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Each company is projected to its Id, Codice and the name from its linked
                // anagrafica record.
                var aziendeList = from c in Db.aziende.Include("anagrafica")
                                  select new Aziende
                                  {
                                      Id = (int)c.Id,
                                      Codice = (int)c.Codice,
                                      RagionprineVane = c.anagrafica.RagionprineVane,
                                  };

                // Each projected item is passed with a new Aziende to GestioneDB.CopiaProprieta,
                // and the new object is what gets added.
                foreach (var c in aziendeList)
                {
                    Aziende a = new Aziende();
                    GestioneDB.CopiaProprieta(c, a);

                    r.Add(a);
                }
            }

            return r;
        }
        
        public ObservableCollection<Dipendenti> CaricaDipendenti(int idazienda, DateTime iniziomese, DateTime finemese)
        {
            ObservableCollection<Dipendenti> r = new ObservableCollection<Dipendenti>();
                using (var DBContext = new Libreria.DataContext.LibreriaDBContext())
                {

                // An employment counts when it overlaps the month: hired on or before finemese and
                // either not dismissed or dismissed on or after iniziomese. For example, hired 10
                // March and dismissed 2 April still counts for April 1 to 30. Varianti keeps only
                // the variants whose activity has a null TipoPaghe.
                var Rapporti = from Trl in DBContext.rapportilavoro
                               where Trl.IdAzienda == idazienda
                               && Trl.DataAssunzione <= finemese
                                && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= iniziomese)
                               select new
                               {
                                   Trl.Id,
                                   Trl.DataAssunzione,
                                   Trl.DataLicenziamento,
                                   Nome = Trl.anagrafica.RagionprineVane,
                                   Trl.ProgressivoAssunzione,
                                   Varianti = (from z in Trl.rapportilavorovarianti
                                               select new
                                               {
                                                   TipoPaghe = z.aziendeattivita.TipoPaghe,
                                                   IdCentroCosto = z.IdCentroCosto
                                               }).Where(z => z.TipoPaghe == null)
                               };

                // Drops employments with no such variant. ToList runs the query while the context
                // is still open.
                var Lista = (from Trl in Rapporti
                            where Trl.Varianti.Count() > 0
                            select Trl).ToList();
                
                Dipendenti t;
                foreach (var dr in Lista.OrderBy(z => z.Nome))
                {
                    t = new Dipendenti();
                    GestioneDB.CopiaProprieta(dr, t);
                    // FirstOrDefault cannot return null here because of the filter above. With
                    // several matching variants the query imposes no order, so which cost centre
                    // is taken is left to the database.
                    t.IdCentroCosto = dr.Varianti.FirstOrDefault().IdCentroCosto;

                    r.Add(t);
                }
            }

            return r;
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaCentriCosto()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> r;
            r = GestioneDB.CaricaDati<Libreria.GestioneTabelle.Tabelle, centricosto>();
            // The loaded rows are copied into a new collection sorted by Descrizione.
            return new ObservableCollection<Libreria.GestioneTabelle.Tabelle>((from z in r orderby z.Descrizione select z));
        }
        /// <summary>
        /// The print's rows: each day of the period on which an employee of the company (or the one
        /// chosen, or those of the chosen cost centre) clocked in and was present within the hours
        /// asked, with the day's punches and the minutes worked between them.
        /// </summary>
        public ObservableCollection<GPStatisticaDipendentiStampa> GPStatisticaDipendentiStampa(GPStatisticaDipendenti.Model.GPStatisticaDipendenti criteri)
        {
            ObservableCollection<GPStatisticaDipendentiStampa> r = new ObservableCollection<GPStatisticaDipendentiStampa>();
            int idazienda = criteri.Azienda.Id;
            // A missing employee or cost centre becomes 0, which later means no filter on that
            // field. criteri.Azienda is dereferenced without a check, so it must be set.
            int iddipendente = criteri.Dipendente?.Id ?? 0;
            int idcentrocosto = criteri.CentroCosto?.Id ?? 0;

            using (var Db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only the date parts of DallaData and AllaData are compared here; the hour limits
                // are applied per day in RigaStampa. IdCentroCosto is the first cost centre among
                // the variants with a null TipoPaghe, or the default value when there is none.
                var giorni = (from g in Db.gpdatigiornalieri
                              where g.rapportilavoro.IdAzienda == idazienda
                              && g.DataOdierna >= criteri.DallaData.Date && g.DataOdierna <= criteri.AllaData.Date
                              && (iddipendente == 0 || g.IdRapportiLavoro == iddipendente)
                              select new
                              {
                                  g.DataOdierna,
                                  g.rapportilavoro.ProgressivoAssunzione,
                                  Nome = g.rapportilavoro.anagrafica.RagionprineVane,
                                  IdCentroCosto = g.rapportilavoro.rapportilavorovarianti
                                      .Where(z => z.aziendeattivita.TipoPaghe == null).Select(z => z.IdCentroCosto).FirstOrDefault(),
                                  g.OraIngressoTimbratura1, g.OraUscitaTimbratura1, g.OraIngressoTimbratura2, g.OraUscitaTimbratura2
                              }).ToList();

                // When swOrdineDipendenti is set, rows are grouped by employee name and then date;
                // otherwise they go by date and then name.
                foreach (var g in criteri.swOrdineDipendenti ? giorni.OrderBy(z => z.Nome).ThenBy(z => z.DataOdierna) : giorni.OrderBy(z => z.DataOdierna).ThenBy(z => z.Nome))
                {
                    // The cost centre filter runs in memory after the query, so an employee with
                    // no matching variant is left out whenever a cost centre is chosen.
                    if (idcentrocosto != 0 && g.IdCentroCosto != idcentrocosto) continue;
                    GPStatisticaDipendentiStampa riga = RigaStampa(criteri, g.DataOdierna, g.OraIngressoTimbratura1, g.OraUscitaTimbratura1, g.OraIngressoTimbratura2, g.OraUscitaTimbratura2);
                    if (riga == null) continue;
                    riga.ProgressivoAssunzione = g.ProgressivoAssunzione;
                    riga.IdCentroCosto = g.IdCentroCosto;
                    // The company name comes from the criteria, since every row belongs to that
                    // company.
                    riga.RagionprineVane = criteri.Azienda.RagionprineVane;
                    riga.Dipendente = g.Nome;
                    r.Add(riga);
                }
            }

            return r;
        }

        /// <summary>
        /// One day's row, or null when the employee didn't clock in or wasn't present within the
        /// hours asked: from DallOra on the first day, up to AllOra on the last. An open shift (in
        /// with no out) counts as present to the end of the day and adds no minutes.
        /// </summary>
        public static GPStatisticaDipendentiStampa RigaStampa(GPStatisticaDipendenti.Model.GPStatisticaDipendenti criteri, DateTime data,
            TimeSpan? ingresso1, TimeSpan? uscita1, TimeSpan? ingresso2, TimeSpan? uscita2)
        {
            // Without a first clock-in there is no row, even when the second pair has times.
            if (ingresso1 == null) return null;
            // The window narrows only on the period's edge days. With DallaData 3 May at 14:00 and
            // AllaData 5 May at 10:00, 3 May checks 14:00 to 23:59:59, 4 May the whole day, and 5
            // May 00:00 to 10:00.
            TimeSpan inizio = data.Date == criteri.DallaData.Date ? criteri.DallOra : TimeSpan.Zero;
            TimeSpan fine = data.Date == criteri.AllaData.Date ? criteri.AllOra : new TimeSpan(23, 59, 59);

            bool presente = false;
            double minuti = 0;
            foreach ((TimeSpan? dentro, TimeSpan? fuori) in new[] { (ingresso1, uscita1), (ingresso2, uscita2) })
            {
                if (dentro == null) continue;
                TimeSpan uscita = fuori ?? new TimeSpan(23, 59, 59);
                // This is an overlap test. A 08:00 to 12:00 shift on 3 May above fails because
                // 12:00 is before 14:00.
                if (dentro <= fine && uscita >= inizio) presente = true;
                // Minutes are added only when the out time is after the in time. For example,
                // 08:00 to 12:30 adds 270, and a pair whose out time is earlier than its in time
                // adds nothing.
                if (fuori != null && fuori > dentro) minuti += (fuori.Value - dentro.Value).TotalMinutes;
            }
            if (!presente) return null;

            return new GPStatisticaDipendentiStampa
            {
                Data = data.Date,
                Giorno = data.ToString("dddd", new System.Globalization.CultureInfo("it-IT")),
                OraIngresso1 = ingresso1?.ToString(@"hh\:mm"),
                OraUscita1 = uscita1?.ToString(@"hh\:mm"),
                OraIngresso2 = ingresso2?.ToString(@"hh\:mm"),
                OraUscita2 = uscita2?.ToString(@"hh\:mm"),
                TotaliMinuti = minuti
            };
        }
    }
}
