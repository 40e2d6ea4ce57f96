/*
 * Reads the lookup lists and the daily attendance rows for the attendance statistics from
 * LibreriaDBContext, and returns them as ObservableCollections of the report's own model types.
 * Each method opens its own context and disposes it before returning, so the returned items carry
 * no open database link. CaricaGPDatiGiornalieri takes the filled selection object and narrows
 * days by company, date range and optional attendance code. It then attaches to each day the cost
 * centre of the work relationship variant in force on that day.
 */
using GPStatisticaPresenze.Model;
using GPStatisticaPresenze.DataAccess;
using Libreria.GestioneTabelle;
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Interop;
using System.Data;
using System.Data.Common;

namespace GPStatisticaPresenze.DataAccess
{
    public class GPStatisticaPresenzeProvider
    {
        public ObservableCollection<Presenzecodici> CaricaPresenzeCodici()
        {
            return GestioneDB.CaricaDati<Presenzecodici, presenzecodici>();
        }

        public ObservableCollection<Aziende> CaricaAziende()
        {
            var lst = new ObservableCollection<Aziende>();
            using var z = new LibreriaDBContext();
            // The projection runs inside the query, so only Id, Codice and the name from the
            // linked anagrafica are read. Each projected object is then passed with a fresh
            // Aziende to GestioneDB.CopiaProprieta, and the fresh object is the one added to the
            // list.
            foreach (var w in z.aziende.Include(e => e.anagrafica).Select(c => new Aziende
            {
                Id = c.Id,
                Codice = c.Codice,
                RagionprineVane = c.anagrafica.RagionprineVane,
            })) {
                var y = new Aziende();
                GestioneDB.CopiaProprieta(w, y);
                lst.Add(y);
            }
            return lst;
        }

        public ObservableCollection<Dgpresenze> CaricaDgpresenze()
        {
            return GestioneDB.CaricaDati<Dgpresenze, Libreria.Model.dgpresenze>();
        }

        public ObservableCollection<Tabelle> CaricaCentriCosto()
        {
            var lst = new ObservableCollection<Tabelle>();
            Tabelle t;
            using (var z = new LibreriaDBContext())
            {
                foreach (var centrocosto in z.centricosto)
                {
                    t = new Tabelle();
                    t.Id = centrocosto.Id;
                    t.Descrizione = centrocosto.Descrizione;
                    lst.Add(t);
                }
            }
            // Sorting happens in memory after the context is closed; the default string comparer
            // places a null Descrizione first.
            var lst2 = new ObservableCollection<Tabelle>(lst.OrderBy(z => z.Descrizione));
            return lst2;
        }
        /// <summary>
        /// The daily data from DallaData to AllaData of the company's employees, each day with its
        /// codes and the cost centre of the variant in force that day, sorted by name and day.
        /// With a chosen attendance code, only the days that hold it.
        /// </summary>
        public ObservableCollection<GPDatiGiornalieri> CaricaGPDatiGiornalieri(GPStatisticaPresenze.Model.GPStatisticaPresenze filtro)
        {
            var lst = new ObservableCollection<GPDatiGiornalieri>();
            using var z = new LibreriaDBContext();
            // Both date bounds are inclusive. filtro.Azienda must be set, because its Id is read
            // while the query is built.
            var giorni = z.gpdatigiornalieri.Include(e => e.gpdatigiornalieridettaglio).Include(e => e.rapportilavoro).ThenInclude(e => e.anagrafica)
                .Where(e => e.rapportilavoro.IdAzienda == filtro.Azienda.Id && e.DataOdierna >= filtro.DallaData && e.DataOdierna <= filtro.AllaData);
            if (filtro.CodicePresenza != null)
                giorni = giorni.Where(e => e.gpdatigiornalieridettaglio.Any(d => d.IdPresenzeCodici == filtro.CodicePresenza.Id));
            // Variants starting after AllaData cannot apply to any day in range, so they are left
            // out. The rest are read once here and searched in memory for each day.
            var varianti = z.rapportilavorovarianti.Where(e => e.rapportilavoro.IdAzienda == filtro.Azienda.Id && e.Decorrenza <= filtro.AllaData).ToList();
            // Rows without an anagrafica get a null name and sort first. IdRapportiLavoro keeps
            // two people with the same name apart before their days are ordered.
            foreach (var g in giorni.ToList().OrderBy(e => e.rapportilavoro.anagrafica?.RagionprineVane).ThenBy(e => e.IdRapportiLavoro).ThenBy(e => e.DataOdierna))
            {
                var y = new GPDatiGiornalieri();
                GestioneDB.CopiaProprieta(g, y);
                // These assignments run after CopiaProprieta, so they set these values whatever
                // that call left in them.
                y.IdRapportoLavoro = g.IdRapportiLavoro;
                y.ProgressivoAssunzione = g.rapportilavoro.ProgressivoAssunzione;
                y.RagionprineVane = g.rapportilavoro.anagrafica?.RagionprineVane;
                // Takes the latest variant starting on or before the day. With variants from day 1
                // (centre 5) and day 15 (centre 7), day 10 gets 5 and day 20 gets 7. A day before
                // day 1 gets null.
                y.IdCentroCosto = varianti.Where(e => e.IdRapportoLavoro == g.IdRapportiLavoro && e.Decorrenza <= g.DataOdierna)
                    .OrderByDescending(e => e.Decorrenza).FirstOrDefault()?.IdCentroCosto;
                // ToList builds the detail objects now, while the context is still open, because
                // the returned items outlive it.
                y.GPDatiGiornalieriDettaglio = g.gpdatigiornalieridettaglio.Select(d => new GPDatiGiornalieriDettaglio { Tipo = d.Tipo, IdPresenzeCodici = d.IdPresenzeCodici, Ore = d.Ore }).ToList();
                lst.Add(y);
            }
            return lst;
        }
    }
}
