using GPDifferenzeTimbrature.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace GPDifferenzeTimbrature.DataAccess
{
    /// <summary>
    /// Reads the companies and, for the report, the days of the period whose stamps differ from
    /// the scheduled times of their time code.
    /// </summary>
    public class GPDifferenzeTimbratureProvider
    {
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> Lista = new ObservableCollection<Aziende>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (var z in dbcontext.aziende.Include("anagrafica").Select(c => new Aziende
                {
                    Id = c.Id,
                    Codice = c.Codice,
                    RagionprineVane = c.anagrafica.RagionprineVane,
                    CodiceFiscale = c.anagrafica.CodiceFiscale,
                    Indirizzo = c.anagrafica.IndirizzoLegale,
                    Localita = c.anagrafica.LocalitaLegale,
                }))
                {
                    Aziende record = new Aziende();
                    GestioneDB.CopiaProprieta(z, record);
                    Lista.Add(record);
                }
            }
            return Lista;
        }

        /// <summary>
        /// One row a day from DallaData to AllaData for each employee of the company with a
        /// presence identifier, whose day has a time code and a difference in a chosen direction
        /// (excess, shortfall), sorted by name or by number, then by day.
        /// </summary>
        public List<StampaGPDifferenzeTimbrature> CaricaDatiStampa(Model.GPDifferenzeTimbrature filtro)
        {
            List<StampaGPDifferenzeTimbrature> Lista = new List<StampaGPDifferenzeTimbrature>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var giorni = dbcontext.gpdatigiornalieri.Include(z => z.gpcodiciorario).Include(z => z.rapportilavoro).ThenInclude(z => z.anagrafica)
                    .Where(z => z.rapportilavoro.IdAzienda == filtro.Azienda.Id && z.rapportilavoro.IdentificativoPresenze != null
                        && z.IdGPCodiciOrario != null && z.DataOdierna >= filtro.DallaData && z.DataOdierna <= filtro.AllaData).ToList();
                var varianti = dbcontext.rapportilavorovarianti.Where(z => z.rapportilavoro.IdAzienda == filtro.Azienda.Id && z.Decorrenza <= filtro.AllaData).ToList();

                foreach (gpdatigiornalieri dg in giorni)
                {
                    filtro.RigaStato = dg.rapportilavoro.anagrafica?.RagionprineVane;
                    StampaGPDifferenzeTimbrature riga = new StampaGPDifferenzeTimbrature
                    {
                        Matricola = dg.rapportilavoro.ProgressivoAssunzione,
                        RagionprineVaneDipendente = dg.rapportilavoro.anagrafica?.RagionprineVane,
                        IdCentroCosto = varianti.Where(z => z.IdRapportoLavoro == dg.IdRapportiLavoro && z.Decorrenza <= dg.DataOdierna)
                            .OrderByDescending(z => z.Decorrenza).FirstOrDefault()?.IdCentroCosto,
                    };
                    if (Differenze(riga, dg, filtro.swEccesso, filtro.swDifetto))
                        Lista.Add(riga);
                }
            }
            filtro.RigaStato = string.Empty;

            if (filtro.swOrdineDipendenti)
                return Lista.OrderBy(z => z.RagionprineVaneDipendente).ThenBy(z => z.Matricola).ThenBy(z => z.DataTimbratura).ToList();
            return Lista.OrderBy(z => z.Matricola).ThenBy(z => z.DataTimbratura).ToList();
        }

        /// <summary>
        /// Fills the row's scheduled and stamped times and their differences in minutes: an entry
        /// before the schedule or an exit after it is an excess (positive), the reverse a
        /// shortfall (negative). A slot with no schedule or no stamp counts nothing. True when the
        /// day has a difference in a chosen direction.
        /// </summary>
        bool Differenze(StampaGPDifferenzeTimbrature riga, gpdatigiornalieri dg, bool eccesso, bool difetto)
        {
            gpcodiciorario orario = dg.gpcodiciorario;
            riga.DataTimbratura = dg.DataOdierna;
            riga.Anomalia = dg.swAnomalia ? "*" : string.Empty;
            riga.OraIngressoPrevisto1 = Orario(orario.OraIngresso1);
            riga.OraIngressoTimbratura1 = Orario(dg.OraIngressoTimbratura1);
            riga.DifferenzeIngresso1 = Minuti(dg.OraIngressoTimbratura1, orario.OraIngresso1);
            riga.OraUscitaPrevisto1 = Orario(orario.OraUscita1);
            riga.OraUscitaTimbratura1 = Orario(dg.OraUscitaTimbratura1);
            riga.DifferenzeUscita1 = Minuti(orario.OraUscita1, dg.OraUscitaTimbratura1);
            riga.OraIngressoPrevisto2 = Orario(orario.OraIngresso2);
            riga.OraIngressoTimbratura2 = Orario(dg.OraIngressoTimbratura2);
            riga.DifferenzeIngresso2 = Minuti(dg.OraIngressoTimbratura2, orario.OraIngresso2);
            riga.OraUscitaPrevisto2 = Orario(orario.OraUscita2);
            riga.OraUscitaTimbratura2 = Orario(dg.OraUscitaTimbratura2);
            riga.DifferenzeUscita2 = Minuti(orario.OraUscita2, dg.OraUscitaTimbratura2);

            foreach (double d in new[] { riga.DifferenzeIngresso1, riga.DifferenzeUscita1, riga.DifferenzeIngresso2, riga.DifferenzeUscita2 })
            {
                if (d > 0) riga.DifferenzaPositiva += d;
                else riga.DifferenzaNegativa += d;
            }
            return (eccesso && riga.DifferenzaPositiva > 0) || (difetto && riga.DifferenzaNegativa < 0);
        }

        /// <summary>Minutes from prima to seconda; 0 when either is missing.</summary>
        static double Minuti(TimeSpan? prima, TimeSpan? seconda)
        {
            if (prima.IsNullOrZero() || seconda.IsNullOrZero())
                return 0;
            return ((TimeSpan)seconda - (TimeSpan)prima).TotalMinutes;
        }

        static string Orario(TimeSpan? ora)
        {
            return ora.IsNullOrZero() ? string.Empty : ((TimeSpan)ora).ToString(@"hh\:mm");
        }
    }
}
