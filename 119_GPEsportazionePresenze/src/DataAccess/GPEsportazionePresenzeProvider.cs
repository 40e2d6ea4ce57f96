/*
 * Each method opens its own LibreriaDBContext and copies the query results into model objects, so
 * nothing returned stays tied to a context. CaricaPathEsportazioneDGPresenze writes the settings
 * onto the export object it receives, and CaricaGPDatiEsportazionePresenze reads its company, year
 * and month from that same object.
 */
using System.Collections.ObjectModel;
using GPEsportazionePresenze.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace GPEsportazionePresenze.DataAccess
{
    /// <summary>
    /// Reads what the attendance export needs: the companies, the export path and format of the
    /// general attendance settings, and the computed days of the month with their detail hours.
    /// </summary>
    public class GPEsportazionePresenzeProvider
    {
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> lista = new ObservableCollection<Aziende>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Projecting four fields reads only those columns, the name and VAT number through
                // the company's anagrafica; the list is sorted by name.
                foreach (var az in db.aziende.Select(z => new { z.Id, z.Codice, z.anagrafica.RagionprineVane, z.anagrafica.PartitaIva }).OrderBy(z => z.RagionprineVane))
                    lista.Add(new Aziende { Id = az.Id, Codice = az.Codice, RagionprineVane = az.RagionprineVane, PartitaIva = az.PartitaIva });
            }
            return lista;
        }

        /// <summary>
        /// The path and format come from the general settings row (the one with no employment).
        /// </summary>
        public void CaricaPathEsportazioneDGPresenze(Model.GPEsportazionePresenze esportazione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // If several rows have no employment, FirstOrDefault takes the first one the
                // database returns.
                var dg = db.dgpresenze.AsNoTracking().FirstOrDefault(z => z.IdRapportiLavoro == null);
                // Without a general row the export keeps whatever path and format it already had.
                if (dg == null) return;
                esportazione.PathEsportazione = dg.PercorsoFile;
                esportazione.TipoEsportazione = dg.TipoEsportazione;
            }
        }

        /// <summary>
        /// The company's computed days of the month, by attendance id and then by day, as both
        /// writers expect them grouped.
        /// </summary>
        public ObservableCollection<GPDatiEsportazionePresenze> CaricaGPDatiEsportazionePresenze(Model.GPEsportazionePresenze esportazione)
        {
            ObservableCollection<GPDatiEsportazionePresenze> lista = new ObservableCollection<GPDatiEsportazionePresenze>();
            // Azienda must be set before the call, or this line throws.
            int idazienda = esportazione.Azienda.Id;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Keeps the company's days whose DataOdierna falls in the chosen month: year Y and
                // month 3 keep only the March days of Y. ToList runs the whole query, detail rows
                // included, while the context is still open.
                var query = db.gpdatigiornalieri.AsNoTracking()
                    .Where(z => z.rapportilavoro.IdAzienda == idazienda && z.DataOdierna.Year == esportazione.AnnoCorrente && z.DataOdierna.Month == esportazione.MeseCorrente)
                    .OrderBy(z => z.rapportilavoro.IdentificativoPresenze).ThenBy(z => z.DataOdierna)
                    .Select(z => new
                    {
                        z.IdRapportiLavoro,
                        z.rapportilavoro.IdAzienda,
                        z.rapportilavoro.IdentificativoPresenze,
                        z.rapportilavoro.anagrafica.RagionprineVane,
                        z.DataOdierna,
                        z.swAnomalia,
                        z.OreLavorate,
                        dettaglio = z.gpdatigiornalieridettaglio.Select(d => new { d.Tipo, d.IdPresenzeCodici, d.presenzecodici.Codice, d.Ore })
                    }).ToList();
                // Each day's detail becomes its own List; a day without detail rows gets an empty
                // list.
                foreach (var x in query)
                    lista.Add(new GPDatiEsportazionePresenze
                    {
                        IdRapportoLavoro = x.IdRapportiLavoro,
                        IdAzienda = x.IdAzienda,
                        IdentificativoPresenze = x.IdentificativoPresenze,
                        RagionprineVane = x.RagionprineVane,
                        DataOdierna = x.DataOdierna,
                        swAnomalia = x.swAnomalia,
                        OreLavorate = x.OreLavorate,
                        GPDatiEsportazionePresenzeDettaglio = x.dettaglio.Select(d => new GPDatiEsportazionePresenzeDettaglio { Tipo = d.Tipo, IdPresenzeCodici = d.IdPresenzeCodici, CodicePresenza = d.Codice, Ore = d.Ore }).ToList()
                    });
            }
            return lista;
        }
    }
}
