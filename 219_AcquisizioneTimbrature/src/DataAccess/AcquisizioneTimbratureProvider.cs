/*
 * Loads and saves the data behind the punch acquisition screens through LibreriaDBContext. Each
 * method opens and disposes its own context, so no entity stays tracked between calls.
 * GestioneDB.CopiaProprieta copies rows between database entities and screen models, and reads
 * that are only copied out use AsNoTracking. Writes look the row up by Id, add a new one when none
 * exists, copy the model onto it and save with GestioneDB.Salvadati. The generated Id is written
 * back to the model when the save reports success. The filter object carries the company and the
 * date range shared by the employee and punch queries.
 */
using AcquisizioneTimbrature.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using modelLibreria = Libreria.Model;

namespace AcquisizioneTimbrature.DataAccess
{
    /// <summary>
    /// Reads and writes the punches (gptimbrature), the terminal layouts (gpparametriterminale),
    /// the attendance settings (dgpresenze) and the company's employees with a badge
    /// (rapportilavoro.IdentificativoPresenze).
    /// </summary>
    public class AcquisizioneTimbratureProvider
    {
        public virtual ObservableCollection<Aziende> CaricaAziende()
        {
            var lst = new ObservableCollection<Aziende>();
            using var context = new LibreriaDBContext();
            // Include loads each company's registry row with it, so the name is available for
            // sorting and copying after the query.
            foreach (var az in context.aziende.Include(z => z.anagrafica).OrderBy(z => z.anagrafica.RagionprineVane).ToList())
                lst.Add(new Aziende { Id = az.Id, Codice = az.Codice, RagionprineVane = az.anagrafica.RagionprineVane });
            return lst;
        }

        /// <summary>
        /// The general attendance settings (the row with no employment); without it,
        /// empty settings (no terminal).
        /// </summary>
        public virtual Dgpresenze CaricaDGPresenze()
        {
            using var context = new LibreriaDBContext();
            // Only a row with no IdRapportiLavoro counts as the general settings; AsNoTracking
            // because the row is only copied out, never saved here.
            var riga = context.dgpresenze.AsNoTracking().FirstOrDefault(z => z.IdRapportiLavoro == null);
            return GestioneDB.CopiaProprieta(riga, new Dgpresenze());
        }

        public ObservableCollection<GpParametriTerminale> CaricaListaGPParametriTerminale()
        {
            // All terminal layouts are loaded through GestioneDB and sorted by description.
            return new ObservableCollection<GpParametriTerminale>(GestioneDB.CaricaDati<GpParametriTerminale, modelLibreria.gpparametriterminale>().OrderBy(z => z.Descrizione));
        }

        /// <summary>
        /// The layout of the terminal named in the settings (dgpresenze.Terminale is its Id).
        /// </summary>
        public GpParametriTerminale CaricaGpParametriTerminale(int? terminale)
        {
            using var context = new LibreriaDBContext();
            // A null terminal, like an unknown Id, matches no row, so the result is null.
            var riga = context.gpparametriterminale.AsNoTracking().FirstOrDefault(z => z.Id == terminale);
            return riga is null ? null : GestioneDB.CopiaProprieta(riga, new GpParametriTerminale());
        }

        public void AggiornaTimbratureConfigura(GpParametriTerminale parametri)
        {
            using var context = new LibreriaDBContext();
            // The query is tracked so the copied values save as an update; an Id with no row adds
            // a new one instead.
            var riga = context.gpparametriterminale.FirstOrDefault(z => z.Id == parametri.Id);
            if (riga is null)
            {
                riga = new modelLibreria.gpparametriterminale();
                context.gpparametriterminale.Add(riga);
            }
            GestioneDB.CopiaProprieta(parametri, riga, true);
            // The Id is written back only when Salvadati returns true, so a failed save leaves the
            // model's Id unchanged.
            if (GestioneDB.Salvadati(context)) parametri.Id = riga.Id;
        }

        public void CancellaTimbratureConfigura(GpParametriTerminale parametri)
        {
            using var context = new LibreriaDBContext();
            var riga = context.gpparametriterminale.FirstOrDefault(z => z.Id == parametri.Id);
            // An Id with no row does nothing.
            if (riga is null) return;
            context.gpparametriterminale.Remove(riga);
            GestioneDB.Salvadati(context);
        }

        /// <summary>
        /// The company's employees with a badge, hired by the end of the range and not gone before
        /// its start; none without a company.
        /// </summary>
        public virtual ObservableCollection<Dipendenti> CaricaDipendentiLista(AcquisizioneTimbrature.Model.AcquisizioneTimbrature filtro)
        {
            var lst = new ObservableCollection<Dipendenti>();
            // A null filter or no company gives an empty list before the database is opened.
            if (filtro?.Azienda is null) return lst;
            using var context = new LibreriaDBContext();
            // A badge of null or 0 means no badge. The range test keeps anyone employed on at
            // least one day of it: hired by AllaData and not dismissed before DallaData. For a
            // 1–31 March range, someone dismissed on 1 March is kept and someone hired on 1 April
            // is dropped.
            var righe = context.rapportilavoro.Include(z => z.anagrafica)
                .Where(z => z.IdAzienda == filtro.Azienda.Id && z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0
                    && z.DataAssunzione <= filtro.AllaData && (z.DataLicenziamento == null || z.DataLicenziamento >= filtro.DallaData))
                .OrderBy(z => z.anagrafica.RagionprineVane).ToList();
            foreach (var r in righe)
                lst.Add(new Dipendenti
                {
                    IdRapportoLavoro = r.Id,
                    ProgressivoAssunzione = r.ProgressivoAssunzione,
                    IdentificativoPresenze = r.IdentificativoPresenze.Value,
                    DataAssunzione = r.DataAssunzione,
                    DataLicenziamento = r.DataLicenziamento,
                    RagionprineVane = r.anagrafica.RagionprineVane
                });
            return lst;
        }

        /// <summary>
        /// The same employees as badge (IdTabella) and name (Descrizione), to name the punches.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaDipendenti(AcquisizioneTimbrature.Model.AcquisizioneTimbrature filtro)
        {
            // Reuses the employee query, so the same company, badge and date rules apply; Id is
            // the employment and IdTabella the badge.
            return new ObservableCollection<Tabelle>(CaricaDipendentiLista(filtro)
                .Select(z => new Tabelle { Id = z.IdRapportoLavoro, IdTabella = z.IdentificativoPresenze, Descrizione = z.RagionprineVane }));
        }

        /// <summary>
        /// The company's stored punches of the range, by badge, date and time.
        /// </summary>
        public ObservableCollection<Gptimbrature> CaricaGPTimbrature(AcquisizioneTimbrature.Model.AcquisizioneTimbrature filtro)
        {
            using var context = new LibreriaDBContext();
            // The range is tested on DataTimbratura here, while AggiornaGPTimbrature tests
            // duplicates on DataEffettiva.
            return Copia(context.gptimbrature.AsNoTracking()
                .Where(z => z.IdAzienda == filtro.Azienda.Id && z.DataTimbratura >= filtro.DallaData && z.DataTimbratura <= filtro.AllaData));
        }

        /// <summary>
        /// Stores the punches read from the file; one already stored for the company (same badge,
        /// date read, time and direction) is not stored again.
        /// </summary>
        public virtual void AggiornaGPTimbrature(AcquisizioneTimbrature.Model.AcquisizioneTimbrature filtro, ObservableCollection<Gptimbrature> timbrature)
        {
            using var context = new LibreriaDBContext();
            // The company's stored punches are read once before the loop, only those with
            // DataEffettiva in the range and only the four key fields; a stored punch outside the
            // range can never match.
            var presenti = context.gptimbrature.AsNoTracking()
                .Where(z => z.IdAzienda == filtro.Azienda.Id && z.DataEffettiva >= filtro.DallaData && z.DataEffettiva <= filtro.AllaData)
                .Select(z => new { z.Badge, z.DataEffettiva, z.OraTimbratura, z.Verso }).ToList();
            foreach (Gptimbrature t in timbrature)
            {
                // A read punch is skipped only when badge, date, time and direction all match a
                // stored one; presenti is not updated in the loop, so two equal punches in the
                // same file are both added.
                if (presenti.Any(z => z.Badge == t.Badge && z.DataEffettiva == t.DataEffettiva && z.OraTimbratura == t.OraTimbratura && z.Verso == t.Verso)) continue;
                // New rows are only staged here; the single Salvadati call after the loop saves
                // them together.
                context.gptimbrature.Add(GestioneDB.CopiaProprieta(t, new modelLibreria.gptimbrature(), true));
            }
            GestioneDB.Salvadati(context);
        }

        public void CancellaGPTimbrature(int id)
        {
            using var context = new LibreriaDBContext();
            // A tracked lookup is needed for Remove; an Id with no row does nothing.
            var riga = context.gptimbrature.FirstOrDefault(z => z.Id == id);
            if (riga is null) return;
            context.gptimbrature.Remove(riga);
            GestioneDB.Salvadati(context);
        }

        /// <summary>
        /// The chosen employee's punches of the range, by date and time.
        /// </summary>
        public ObservableCollection<Gptimbrature> CaricaListaGPTimbratureVerifica(AcquisizioneTimbratureVerifica filtro)
        {
            using var context = new LibreriaDBContext();
            // The badge filter uses the chosen employee's IdentificativoPresenze, and the ordering
            // comes from Copia.
            var lst = Copia(context.gptimbrature.AsNoTracking()
                .Where(z => z.IdAzienda == filtro.Azienda.Id && z.Badge == filtro.Dipendente.IdentificativoPresenze
                    && z.DataTimbratura >= filtro.DallaData && z.DataTimbratura <= filtro.AllaData));
            // The employee's name is not part of the punch row, so it is set from the filter after
            // copying.
            foreach (Gptimbrature t in lst) t.RagionprineVaneDipendente = filtro.Dipendente.RagionprineVane;
            return lst;
        }

        public void AggiornaGPTimbraturaVerifica(Gptimbrature timbratura)
        {
            using var context = new LibreriaDBContext();
            // This uses the same look-up-or-add save as the terminal layouts: an Id with no row
            // inserts a new punch, and the generated Id is copied back on success.
            var riga = context.gptimbrature.FirstOrDefault(z => z.Id == timbratura.Id);
            if (riga is null)
            {
                riga = new modelLibreria.gptimbrature();
                context.gptimbrature.Add(riga);
            }
            GestioneDB.CopiaProprieta(timbratura, riga, true);
            if (GestioneDB.Salvadati(context)) timbratura.Id = riga.Id;
        }

        private static ObservableCollection<Gptimbrature> Copia(IQueryable<modelLibreria.gptimbrature> righe)
        {
            // ToList runs the query with its order (badge, then date, then time) in the database,
            // then each entity is copied into a new screen model.
            return new ObservableCollection<Gptimbrature>(righe.OrderBy(z => z.Badge).ThenBy(z => z.DataTimbratura).ThenBy(z => z.OraTimbratura).ToList()
                .Select(z => GestioneDB.CopiaProprieta(z, new Gptimbrature())));
        }
    }
}
