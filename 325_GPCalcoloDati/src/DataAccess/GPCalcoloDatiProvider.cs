/*
 * Loads the data an attendance calculation needs and writes its results back. It provides
 * companies for the choice, the employments in force in a period with their schedule settings, the
 * schedules with their bands, the shifts, the justifications and the punches, and then it stores
 * each computed day. Every method opens its own LibreriaDBContext and disposes of it before
 * returning, so results come back in the module's own model types rather than as the context's
 * entities. The employment list is the hub: CaricaDipendentiLista picks employments through
 * RapportiPeriodo, and CaricaDipendenti reuses that list and attaches per-employment data read in
 * bulk. AggiornaGPDatiGiornalieri is the only method here that writes.
 */
using System.Collections.ObjectModel;
using GPCalcoloDati.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace GPCalcoloDati.DataAccess
{
    /// <summary>
    /// Reads the tables of the attendance calculation (companies, employees with their schedule,
    /// variants and codes, schedules, shifts, punches, justifications, settings) and saves the
    /// computed days.
    /// </summary>
    public class GPCalcoloDatiProvider
    {
        /// <summary>
        /// Every company, with no filter, sorted by the registry name. Only the Id, the code and
        /// the name are read.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> lista = new ObservableCollection<Aziende>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The anonymous projection reads the name through the anagrafica navigation in the
                // same query, and the sort runs in the database on that name.
                foreach (var az in db.aziende.Select(z => new { z.Id, z.Codice, z.anagrafica.RagionprineVane }).OrderBy(z => z.RagionprineVane))
                    lista.Add(new Aziende { Id = az.Id, Codice = az.Codice, RagionprineVane = az.RagionprineVane });
            }
            return lista;
        }

        /// <summary>
        /// The company's employments in force in the chosen period, with the name only, for the
        /// screen's list.
        /// </summary>
        public ObservableCollection<Dipendenti> CaricaDipendentiLista(Model.GPCalcoloDati filtro)
        {
            ObservableCollection<Dipendenti> lista = new ObservableCollection<Dipendenti>();
            // With no filter or no company the result is an empty list rather than an exception.
            // This guard matters because RapportiPeriodo dereferences filtro.Azienda.Id.
            if (filtro?.Azienda == null) return lista;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The sort runs on the whole employment before the projection keeps only the
                // listed columns. A null IdentificativoPresenze becomes 0 in the model.
                foreach (var rl in RapportiPeriodo(db, filtro).OrderBy(z => z.anagrafica.RagionprineVane)
                    .Select(z => new { z.Id, z.ProgressivoAssunzione, z.IdentificativoPresenze, z.DataAssunzione, z.DataLicenziamento, z.anagrafica.RagionprineVane }))
                    lista.Add(new Dipendenti
                    {
                        IdRapportoLavoro = rl.Id,
                        ProgressivoAssunzione = rl.ProgressivoAssunzione,
                        IdentificativoPresenze = rl.IdentificativoPresenze ?? 0,
                        DataAssunzione = rl.DataAssunzione,
                        DataLicenziamento = rl.DataLicenziamento,
                        RagionprineVane = rl.RagionprineVane
                    });
            }
            return lista;
        }

        /// <summary>
        /// The employments to compute (all of the company's in the period, or the chosen one), each
        /// with its main schedule or shift, alternative schedules, own attendance codes (its
        /// dgpresenze row) and contract variants.
        /// </summary>
        public ObservableCollection<Dipendenti> CaricaDipendenti(Model.GPCalcoloDati filtro)
        {
            // Starts from the same period list, so a chosen employment that is not in force in the
            // period is never computed.
            ObservableCollection<Dipendenti> lista = CaricaDipendentiLista(filtro);
            // A chosen employee whose IdRapportoLavoro is 0 counts as no choice, and every
            // employment of the period stays in the list.
            if (filtro.Dipendente != null && filtro.Dipendente.IdRapportoLavoro != 0)
                lista = new ObservableCollection<Dipendenti>(lista.Where(z => z.IdRapportoLavoro == filtro.Dipendente.IdRapportoLavoro));
            // These ids feed Contains in the three queries below. Each table is therefore read
            // with one query for all employments instead of one query per employee.
            List<int> id = lista.Select(z => z.IdRapportoLavoro).ToList();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The main and alternative schedule rows of every employment arrive in one list.
                // The loop splits them by swTipoOrarioAlternativo.
                var orari = db.gprapportilavoro.AsNoTracking().Where(z => id.Contains(z.IdRapportiLavoro)).ToList();
                var codici = db.dgpresenze.AsNoTracking().Where(z => z.IdRapportiLavoro != null && id.Contains(z.IdRapportiLavoro.Value)).ToList();
                // Each variant is projected straight into DipendentiVarianti within the same
                // query. Contract hours, the night band and overtime limits come from contratti,
                // the patron-saint day comes from the activity's site, and the worker flag comes
                // from the qualification.
                var varianti = db.rapportilavorovarianti.Where(z => id.Contains(z.IdRapportoLavoro)).Select(z => new
                {
                    z.IdRapportoLavoro,
                    Variante = new DipendentiVarianti
                    {
                        Decorrenza = z.Decorrenza,
                        DataFine = z.DataFine,
                        OrePartTime = z.OrePartTime,
                        TipoOrarioSettimanale = z.TipoOrarioSettimanale,
                        GiornoRiposo = z.GiornoRiposo,
                        OreLunedi = z.OreLunedi,
                        OreMartedi = z.OreMartedi,
                        OreMercoledi = z.OreMercoledi,
                        OreGiovedi = z.OreGiovedi,
                        OreVenerdi = z.OreVenerdi,
                        OreSabato = z.OreSabato,
                        OreDomenica = z.OreDomenica,
                        OreSettimanali = z.OreSettimanali,
                        OreSettimanaliContratto = z.contratti.OreSettimanali,
                        GiornoPatrono = z.aziendeattivita.aziendesedi.GiornoPatrono,
                        // "O" is the workers' (operai) qualification type.
                        swOperaio = z.qualifiche.TipoMalattia == "O",
                        OraInizioNotturno = z.contratti.OraInizioNotturno,
                        OraFineNotturno = z.contratti.OraFineNotturno,
                        OraLimiteStraordinario = z.contratti.OraLimiteStraordinario,
                        OraLimiteStraordinarioSabato = z.contratti.OraLimiteStraordinarioSabato
                    }
                }).ToList();
                // Matching is done in memory against the lists read above. When an employment has
                // no main schedule row or no dgpresenze row, FirstOrDefault passes null to
                // CopiaProprieta.
                foreach (Dipendenti dipendente in lista)
                {
                    // The main row has no alternative flag; the alternatives have it set.
                    GestioneDB.CopiaProprieta(orari.FirstOrDefault(z => z.IdRapportiLavoro == dipendente.IdRapportoLavoro && z.swTipoOrarioAlternativo == null), dipendente);
                    // Only rows with the flag set to true count as alternatives. A row whose flag
                    // is false is neither main nor alternative, so it is ignored.
                    dipendente.ListaCodiciOrariAlternativi = new ObservableCollection<DipendentiOrariAlternativi>(orari
                        .Where(z => z.IdRapportiLavoro == dipendente.IdRapportoLavoro && z.swTipoOrarioAlternativo == true)
                        .Select(z => new DipendentiOrariAlternativi { IdGPCodiciOrario = z.IdGPCodiciOrario }));
                    GestioneDB.CopiaProprieta(codici.FirstOrDefault(z => z.IdRapportiLavoro == dipendente.IdRapportoLavoro), dipendente);
                    // No sort is applied, so the variants keep the order in which the query
                    // returned them.
                    dipendente.DipendentiVarianti = varianti.Where(z => z.IdRapportoLavoro == dipendente.IdRapportoLavoro).Select(z => z.Variante).ToList();
                }
            }
            return lista;
        }

        public ObservableCollection<Dgpresenze> CaricaDgpresenze()
        {
            return GestioneDB.CaricaDati<Dgpresenze, Libreria.Model.dgpresenze>();
        }

        /// <summary>
        /// The schedules with their time bands; TotaleTimbrature is the number of entry and exit
        /// times that the schedule sets.
        /// </summary>
        public ObservableCollection<Gpcodiciorario> CaricaGPCodiciOrario()
        {
            ObservableCollection<Gpcodiciorario> lista = new ObservableCollection<Gpcodiciorario>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Include loads each schedule's detail rows in the same read, so the loop makes no
                // query per schedule.
                foreach (Libreria.Model.gpcodiciorario record in db.gpcodiciorario.AsNoTracking().Include(z => z.gpcodiciorariodettaglio).ToList())
                {
                    Gpcodiciorario codice = GestioneDB.CopiaProprieta(record, new Gpcodiciorario());
                    // Example: a schedule with OraIngresso1 and OraUscita1 set and both second
                    // times null gives 2. A split day with all four times set gives 4.
                    codice.TotaleTimbrature = new[] { codice.OraIngresso1, codice.OraUscita1, codice.OraIngresso2, codice.OraUscita2 }.Count(z => z != null);
                    // The detail bands are ordered by Id, not by their times.
                    codice.GPCodiciorarioDettaglio = new ObservableCollection<Gpcodiciorariodettaglio>(record.gpcodiciorariodettaglio.OrderBy(z => z.Id)
                        .Select(z => GestioneDB.CopiaProprieta(z, new Gpcodiciorariodettaglio())));
                    lista.Add(codice);
                }
            }
            return lista;
        }

        /// <summary>Shift headers (no IdGPTurni) and their rotation rows.</summary>
        public ObservableCollection<Gpturni> CaricaGPTurni()
        {
            return GestioneDB.CaricaDati<Gpturni, Libreria.Model.gpturni>();
        }

        /// <summary>The justifications that overlap the period.</summary>
        public ObservableCollection<Giustificativiassenze> CaricaGiustificativiAssenze(DateTime dalladata, DateTime alladata)
        {
            ObservableCollection<Giustificativiassenze> lista = new ObservableCollection<Giustificativiassenze>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Overlap test: a justification from the 1st to the 10th is returned for a period
                // from the 5th to the 20th, because it starts on or before the period's end and
                // ends on or after its start. The bounds are compared as passed, with no cut to
                // the date.
                foreach (var record in db.giustificativiassenze.AsNoTracking().Where(z => z.DataInizio <= alladata && z.DataFine >= dalladata))
                    lista.Add(GestioneDB.CopiaProprieta(record, new Giustificativiassenze()));
            }
            return lista;
        }

        /// <summary>The company's punches on the days of the period.</summary>
        public ObservableCollection<Gptimbrature> CaricaGPTimbrature(Model.GPCalcoloDati filtro)
        {
            ObservableCollection<Gptimbrature> lista = new ObservableCollection<Gptimbrature>();
            // Both ends are cut to the date. The filter names the company but no employee, so the
            // punches of all of the company's employees come back, and filtro.Azienda must be set.
            DateTime dallagiorno = filtro.DallaData.Date;
            DateTime allagiorno = filtro.AllaData.Date;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var record in db.gptimbrature.AsNoTracking().Where(z => z.IdAzienda == filtro.Azienda.Id && z.DataTimbratura >= dallagiorno && z.DataTimbratura <= allagiorno))
                    lista.Add(GestioneDB.CopiaProprieta(record, new Gptimbrature()));
            }
            return lista;
        }

        /// <summary>
        /// Saves each computed day in place of the stored day of the same employment and date,
        /// detail lines included, and hands the row's Id back.
        /// </summary>
        public void AggiornaGPDatiGiornalieri(ObservableCollection<Gpdatigiornalieri> lista)
        {
            // One context serves the whole list, but SaveChanges runs after each day. A failure
            // part way through leaves the days already processed saved.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Gpdatigiornalieri record in lista)
                {
                    // The stored day is looked up by employment and date, not by the model's Id. A
                    // recomputed day therefore replaces the earlier one even when the model row is
                    // new.
                    Libreria.Model.gpdatigiornalieri riga = db.gpdatigiornalieri.Include(z => z.gpdatigiornalieridettaglio)
                        .FirstOrDefault(z => z.IdRapportiLavoro == record.IdRapportiLavoro && z.DataOdierna == record.DataOdierna);
                    // A missing day becomes a new row. An existing day keeps its row but has all
                    // its detail lines removed, and the lines are rebuilt from the model below.
                    if (riga == null)
                    {
                        riga = new Libreria.Model.gpdatigiornalieri();
                        db.gpdatigiornalieri.Add(riga);
                    }
                    else
                        db.gpdatigiornalieridettaglio.RemoveRange(riga.gpdatigiornalieridettaglio);
                    GestioneDB.CopiaProprieta(record, riga, true);
                    // A null detail list is treated as empty, so that day is saved with no detail
                    // lines.
                    riga.gpdatigiornalieridettaglio = (record.ListaGPDatiGiornalieriDettaglio ?? new ObservableCollection<Gpdatigiornalieridettaglio>())
                        .Select(z => GestioneDB.CopiaProprieta(z, new Libreria.Model.gpdatigiornalieridettaglio(), true)).ToList();
                    db.SaveChanges();
                    // After SaveChanges a new row has its database Id. The Id is written back so
                    // that the caller's model carries the stored row's Id.
                    record.Id = riga.Id;
                }
            }
        }

        /// <summary>
        /// Employments in force on at least one day of the period: hired on or before its last day,
        /// and either never dismissed or dismissed on or after its first day. Example: for 1–31
        /// March, a hire on 15 March with no dismissal is included, and a dismissal on 28 February
        /// is excluded. The method returns an IQueryable so that callers can add their sort and
        /// projection to the same database query.
        /// </summary>
        private static IQueryable<Libreria.Model.rapportilavoro> RapportiPeriodo(LibreriaDBContext db, Model.GPCalcoloDati filtro)
        {
            DateTime dallagiorno = filtro.DallaData.Date;
            DateTime allagiorno = filtro.AllaData.Date;
            return db.rapportilavoro.Where(z => z.IdAzienda == filtro.Azienda.Id && z.DataAssunzione <= allagiorno
                && (z.DataLicenziamento == null || z.DataLicenziamento >= dallagiorno));
        }
    }
}
