/*
 * Reads the company list and builds the rows of the present/absent employees print from the
 * database through LibreriaDBContext. CaricaAziende returns each company with name, tax code and
 * address from its registry record, sorted by name. CaricaDatiStampa takes the parameter object
 * filled by the view model and keeps, for each person, only the work relationship with the highest
 * Id. It restricts these to the chosen company, then for each employee queries cost-centre
 * variants and the day's clock-ins to decide whether the employee belongs in the list. Each method
 * opens and disposes its own context, so results are read in full before returning.
 */
using GPDipendentiPresentiAssenti.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;

namespace GPDipendentiPresentiAssenti.DataAccess
{
    public class GPDipendentiPresentiAssentiProvider
    {
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> laziende = new ObservableCollection<Aziende>();
            using (LibreriaDBContext ldc = new LibreriaDBContext())
            {
                // The projection runs in the database, and Include names the registry navigation
                // the projection reads. Sorting by RagionprineVane makes the list alphabetical by
                // company name.
                var lazi = ldc.aziende.Include("anagrafica").Select(az => new Aziende()
                {
                    Id = az.Id,
                    Codice = az.Codice,
                    RagionprineVane = az.anagrafica.RagionprineVane,
                    CodiceFiscale = az.anagrafica.CodiceFiscale,
                    Indirizzo = az.anagrafica.IndirizzoLegale,
                    Localita = az.anagrafica.LocalitaLegale
                }).OrderBy(z => z.RagionprineVane);

                // Enumerating lazi runs the query while the context is still open. Each row is
                // passed with a fresh Aziende to GestioneDB.CopiaProprieta, and only the fresh
                // instance is added.
                foreach (Aziende aa in lazi)
                {
                    Aziende paa = new Aziende();
                    GestioneDB.CopiaProprieta(aa, paa);
                    laziende.Add(paa);
                }
            }
            return laziende;
        }

        /// <summary>
        /// Azienda and TipoStampa must be set on the parameter object, because their Id and Codice
        /// are read below without null checks.
        /// </summary>
        public ObservableCollection<StampaGPDipendentiPresentiAssenti> CaricaDatiStampa(
            GPDipendentiPresentiAssenti.Model.GPDipendentiPresentiAssenti TGPDipendentiPresentiAssenti)
        {
            ObservableCollection<StampaGPDipendentiPresentiAssenti> lgpda = new ObservableCollection<StampaGPDipendentiPresentiAssenti>();
            using (LibreriaDBContext ldc = new LibreriaDBContext())
            {
                // For each IdAnagrafica this keeps the highest relationship Id; for example, a
                // person with relationships 12 and 30 yields only 30.
                var gTrl = ldc.rapportilavoro.GroupBy(z => z.IdAnagrafica).Select(z => new { IdRapportoLavoro = z.Max(z1 => z1.Id) });
                // Joins each latest relationship back to its row and its registry record, then
                // keeps those of the chosen company. A person whose latest relationship is with
                // another company is left out even if an older one matches.
                var tmpEstr = (from Tgrl in gTrl
                               from Trl in ldc.rapportilavoro
                               where Tgrl.IdRapportoLavoro == Trl.Id
                               select new { Tgrl, Trl })
                               .Join(ldc.anagrafica,
                                o => o.Trl.IdAnagrafica,
                                Tana => Tana.Id,
                                (o, Tana) => new { o, Tana })
                                .Where(z => z.o.Trl.IdAzienda == TGPDipendentiPresentiAssenti.Azienda.Id);

                // Dropping the time of day makes the clock-in filters below span from midnight of
                // the chosen day up to, but not including, midnight of the next.
                DateTime giorno = TGPDipendentiPresentiAssenti.Data.Date;
                // Each employee triggers separate queries for variants, clock-ins and cost centre.
                foreach (var record in tmpEstr)
                {
                    // Keeps the open variants already in effect on Data: those that started on or
                    // before it and have no end.
                    var lrlv = ldc.rapportilavorovarianti.Where(z => z.IdRapportoLavoro == record.o.Trl.Id
                        && z.Decorrenza <= TGPDipendentiPresentiAssenti.Data
                        && z.DataFine == null).ToList();

                    List<gptimbrature> tmpGpTimbrature;
                    bool t;
                    centricosto ccdip;
                    GPDipendentiPresentiAssenti.Model.StampaGPDipendentiPresentiAssenti sgpdpa;
                    // When swOrdineDipendenti is true, clock-ins are limited to Ora. Apart from
                    // that limit, the two branches do the same work.
                    if (TGPDipendentiPresentiAssenti.swOrdineDipendenti)
                    {
                        // Clock-ins of the chosen day match on the company and the badge in
                        // IdentificativoPresenze and are limited to those at or before Ora.
                        tmpGpTimbrature = ldc.gptimbrature.Where(z => z.IdAzienda == record.o.Trl.IdAzienda && z.Badge == record.o.Trl.IdentificativoPresenze && z.DataTimbratura >= giorno && z.DataTimbratura < giorno.AddDays(1) && z.OraTimbratura <= TGPDipendentiPresentiAssenti.Ora).ToList();
                        // The cost centre comes from the first open variant found. With none, the
                        // row gets centre 0 and an empty description.
                        var trlv = lrlv.FirstOrDefault(z => z.Decorrenza <= TGPDipendentiPresentiAssenti.Data && z.DataFine == null);
                        if (trlv != null)
                            ccdip = ldc.centricosto.FirstOrDefault(z => z.Id == trlv.IdCentroCosto);
                        else
                            ccdip = null;
                        // P keeps employees with at least one clock-in, A keeps those with none,
                        // and any other code adds no row. For example, with Ora 09:00 a clock-in
                        // at 08:55 makes the employee present, while a single one at 09:10 leaves
                        // them absent.
                        t = (TGPDipendentiPresentiAssenti.TipoStampa.Codice == "P" && tmpGpTimbrature.Count > 0) || (TGPDipendentiPresentiAssenti.TipoStampa.Codice == "A" && tmpGpTimbrature.Count == 0);
                        if (t)
                        {
                            // OraIngresso is the earliest clock-in as hh:mm; for example,
                            // clock-ins at 12:30 and 08:02 give "08:02". Absentees get an empty
                            // string.
                            sgpdpa = new GPDipendentiPresentiAssenti.Model.StampaGPDipendentiPresentiAssenti()
                            {
                                Matricola = record.o.Trl.ProgressivoAssunzione,
                                IdCentroCosto = ccdip != null ? ccdip.Id : 0,
                                DescrizioneCentroCosto = ccdip != null ? ccdip.Descrizione : "",
                                RagionprineVaneDipendente = record.Tana.RagionprineVane,
                                OraIngresso = tmpGpTimbrature.Count == 0 ? "" : tmpGpTimbrature.OrderBy(z => z.OraTimbratura).First().OraTimbratura.ToString(@"hh\:mm")
                            };
                            lgpda.Add(sgpdpa);
                        }
                    }
                    else
                    {
                        // Without the hour limit every clock-in of the chosen day for the badge counts.
                        tmpGpTimbrature = ldc.gptimbrature.Where(z => z.IdAzienda == record.o.Trl.IdAzienda && z.Badge == record.o.Trl.IdentificativoPresenze && z.DataTimbratura >= giorno && z.DataTimbratura < giorno.AddDays(1)).ToList();
                        var trlv = lrlv.FirstOrDefault(z => z.Decorrenza <= TGPDipendentiPresentiAssenti.Data && z.DataFine == null);
                        if (trlv != null)
                            ccdip = ldc.centricosto.FirstOrDefault(z => z.Id == trlv.IdCentroCosto);
                        else
                            ccdip = null;
                        t = (TGPDipendentiPresentiAssenti.TipoStampa.Codice == "P" && tmpGpTimbrature.Count > 0) || (TGPDipendentiPresentiAssenti.TipoStampa.Codice == "A" && tmpGpTimbrature.Count == 0);
                        if (t)
                        {
                            sgpdpa = new GPDipendentiPresentiAssenti.Model.StampaGPDipendentiPresentiAssenti()
                            {
                                Matricola = record.o.Trl.ProgressivoAssunzione,
                                IdCentroCosto = ccdip != null ? ccdip.Id : 0,
                                DescrizioneCentroCosto = ccdip != null ? ccdip.Descrizione : "",
                                RagionprineVaneDipendente = record.Tana.RagionprineVane,
                                OraIngresso = tmpGpTimbrature.Count == 0 ? "" : tmpGpTimbrature.OrderBy(z => z.OraTimbratura).First().OraTimbratura.ToString(@"hh\:mm")
                            };
                            lgpda.Add(sgpdpa);
                        }
                    }
                }
            }
            // With swPerCentroCosto, rows are ordered by IdCentroCosto, so rows without a centre
            // (0) come first, and then by name. Otherwise rows are ordered by name, then by
            // Matricola for equal names.
            if (TGPDipendentiPresentiAssenti.swPerCentroCosto)
            {
                return new ObservableCollection<StampaGPDipendentiPresentiAssenti>(lgpda.OrderBy(z => z.IdCentroCosto).ThenBy(z => z.RagionprineVaneDipendente));
            }
            else
            {
                return new ObservableCollection<StampaGPDipendentiPresentiAssenti>(lgpda.OrderBy(z => z.RagionprineVaneDipendente).ThenBy(z => z.Matricola));
            }
        }



    }
}
